Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Server
Imports Microsoft.LightSwitch.Details.Framework.Base
Imports Microsoft.LightSwitch.Details.Framework.Server
Imports Microsoft.LightSwitch.Framework.Base

''' <summary>
''' Server data service for the EventsData source. All of its behaviour comes from the shared
''' handler table in DetailsClass. The instance members only give those handlers the current
''' application and workspace.
''' </summary>
Public NotInheritable Class EventsDataService
    Inherits EventsData

    ''' <summary>
    ''' Has no parameters, so the factory can build it with a plain New. A new instance carries no
    ''' state of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <System.Diagnostics.DebuggerNonUserCode>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Application.Current returns a Shared ReadOnly field that Application's type initializer sets
    ''' once. Application's constructor is Private, so this getter cannot hand out a second
    ''' instance. The property is Private, so it can be reached only inside this class, which
    ''' includes the nested DetailsClass handlers through their d argument.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode>
    <System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Private ReadOnly Property Application As Global.LightSwitchApplication.Application
        Get
            ' Reads the process-wide current application, so every service instance sees the same
            ' object.
            Return Global.LightSwitchApplication.Application.Current
        End Get
    End Property

    ''' <summary>
    ''' Nothing is cached here, so each read repeats the cast. On the result, reading EventsData
    ''' builds the service on the first read, using the factory and type mapping taken from
    ''' DataWorkspace's Shared MEF container, and returns that same object on later reads of that
    ''' workspace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <System.Diagnostics.DebuggerNonUserCode>
    Private ReadOnly Property DataWorkspace As Global.LightSwitchApplication.DataWorkspace
        Get
            ' The workspace attached through Details is cast to the application's own
            ' DataWorkspace type. If another workspace type is attached, CType throws
            ' InvalidCastException on first use rather than at construction.
            Return CType(Me.Details.DataWorkspace, Global.LightSwitchApplication.DataWorkspace)
        End Get
    End Property

    ''' <summary>
    ''' Only holds Shared fields. Shared ReadOnly fields are set once, on first use of the type, so
    ''' every EventsDataService instance uses this one handler table. No handler keeps state of its
    ''' own; each receives the service it acts for as d.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public MustInherit Class DetailsClass

        ''' <summary>
        ''' The arguments are positional: the set name, then CanInsert, CanUpdate, CanDelete,
        ''' CanRead, Inserting, Inserted, Updating, Updated, Deleting, Deleted, Validate and Filter.
        ''' The four checks share one signature, and so do the six hooks. Swapping two of them still
        ''' compiles but binds a handler to the wrong slot, so the suffix of each handler name is
        ''' the only guide to its slot.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly __CatagoriesEntry As EntitySetEntry(Of EventsDataService, Catagory) = New EntitySetEntry(Of EventsDataService, Catagory)(
            "Catagories", AddressOf __Catagories_CanInsert, AddressOf __Catagories_CanUpdate, AddressOf __Catagories_CanDelete, AddressOf __Catagories_CanRead, AddressOf __Catagories_Inserting,
            AddressOf __Catagories_Inserted, AddressOf __Catagories_Updating, AddressOf __Catagories_Updated, AddressOf __Catagories_Deleting, AddressOf __Catagories_Deleted, AddressOf __Catagories_Validate,
            AddressOf __Catagories_Filter)

        ''' <summary>
        ''' Uses the same thirteen-argument order as the Catagories entry. Every delegate here takes
        ''' a Dept, so a handler written for another entity type does not fit these slots.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly __DeptsEntry As EntitySetEntry(Of EventsDataService, Dept) = New EntitySetEntry(Of EventsDataService, Dept)(
            "Depts", AddressOf __Depts_CanInsert, AddressOf __Depts_CanUpdate, AddressOf __Depts_CanDelete, AddressOf __Depts_CanRead, AddressOf __Depts_Inserting,
            AddressOf __Depts_Inserted, AddressOf __Depts_Updating, AddressOf __Depts_Updated, AddressOf __Depts_Deleting, AddressOf __Depts_Deleted, AddressOf __Depts_Validate,
            AddressOf __Depts_Filter)

        ''' <summary>
        ''' EventItems entry in the standard order. Its slots are bound only to the __EventItems_
        ''' handlers below, and no other entry refers to them.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly __EventItemsEntry As EntitySetEntry(Of EventsDataService, EventItem) = New EntitySetEntry(Of EventsDataService, EventItem)(
            "EventItems", AddressOf __EventItems_CanInsert, AddressOf __EventItems_CanUpdate, AddressOf __EventItems_CanDelete, AddressOf __EventItems_CanRead, AddressOf __EventItems_Inserting,
            AddressOf __EventItems_Inserted, AddressOf __EventItems_Updating, AddressOf __EventItems_Updated, AddressOf __EventItems_Deleting, AddressOf __EventItems_Deleted, AddressOf __EventItems_Validate,
            AddressOf __EventItems_Filter)

        ''' <summary>
        ''' ScheduleEvents entry. Its name shares a prefix with ScheduleEventTests, so check the
        ''' full handler name when editing either list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly __ScheduleEventsEntry As EntitySetEntry(Of EventsDataService, ScheduleEvent) = New EntitySetEntry(Of EventsDataService, ScheduleEvent)(
            "ScheduleEvents", AddressOf __ScheduleEvents_CanInsert, AddressOf __ScheduleEvents_CanUpdate, AddressOf __ScheduleEvents_CanDelete, AddressOf __ScheduleEvents_CanRead, AddressOf __ScheduleEvents_Inserting,
            AddressOf __ScheduleEvents_Inserted, AddressOf __ScheduleEvents_Updating, AddressOf __ScheduleEvents_Updated, AddressOf __ScheduleEvents_Deleting, AddressOf __ScheduleEvents_Deleted, AddressOf __ScheduleEvents_Validate,
            AddressOf __ScheduleEvents_Filter)

        ''' <summary>
        ''' ScheduleEventTests entry, bound to the __ScheduleEventTests_ handlers in the standard
        ''' order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly __ScheduleEventTestsEntry As EntitySetEntry(Of EventsDataService, ScheduleEventTest) = New EntitySetEntry(Of EventsDataService, ScheduleEventTest)(
            "ScheduleEventTests", AddressOf __ScheduleEventTests_CanInsert, AddressOf __ScheduleEventTests_CanUpdate, AddressOf __ScheduleEventTests_CanDelete, AddressOf __ScheduleEventTests_CanRead, AddressOf __ScheduleEventTests_Inserting,
            AddressOf __ScheduleEventTests_Inserted, AddressOf __ScheduleEventTests_Updating, AddressOf __ScheduleEventTests_Updated, AddressOf __ScheduleEventTests_Deleting, AddressOf __ScheduleEventTests_Deleted, AddressOf __ScheduleEventTests_Validate,
            AddressOf __ScheduleEventTests_Filter)

        ''' <summary>
        ''' Sites entry in the standard order; every slot is bound to a __Sites_ handler.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly __SitesEntry As EntitySetEntry(Of EventsDataService, Site) = New EntitySetEntry(Of EventsDataService, Site)(
            "Sites", AddressOf __Sites_CanInsert, AddressOf __Sites_CanUpdate, AddressOf __Sites_CanDelete, AddressOf __Sites_CanRead, AddressOf __Sites_Inserting,
            AddressOf __Sites_Inserted, AddressOf __Sites_Updating, AddressOf __Sites_Updated, AddressOf __Sites_Deleting, AddressOf __Sites_Deleted, AddressOf __Sites_Validate,
            AddressOf __Sites_Filter)

        ''' <summary>
        ''' Users entry, the last of the seven entity set entries. Its Filter slot points at a
        ''' function that returns Nothing, so no per-row predicate is added to User reads.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly __UsersEntry As EntitySetEntry(Of EventsDataService, User) = New EntitySetEntry(Of EventsDataService, User)(
            "Users", AddressOf __Users_CanInsert, AddressOf __Users_CanUpdate, AddressOf __Users_CanDelete, AddressOf __Users_CanRead, AddressOf __Users_Inserting,
            AddressOf __Users_Inserted, AddressOf __Users_Updating, AddressOf __Users_Updated, AddressOf __Users_Deleting, AddressOf __Users_Deleted, AddressOf __Users_Validate,
            AddressOf __Users_Filter)

        ''' <summary>
        ''' Takes four delegates in order: CanExecute, Executing, Executed and Failed. The entry is
        ''' typed only by the service, not by an entity. Executing and Executed share a signature,
        ''' so swapping them here still compiles but runs each at the other's stage.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly __SaveChangesEntry As OperationEntry(Of EventsDataService) = New OperationEntry(Of EventsDataService)(
            "SaveChanges", AddressOf __SaveChanges_CanExecute, AddressOf __SaveChanges_Executing, AddressOf __SaveChanges_Executed, AddressOf __SaveChanges_Failed)

        ''' <summary>
        ''' Takes the query hooks in order Executing, Executed and Failed, with no name and no
        ''' entity type. Each stage takes a different descriptor type, so, unlike the set hooks,
        ''' these three cannot be swapped without a compile error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly ___QueryEntry As QueryEntry(Of EventsDataService) = New QueryEntry(Of EventsDataService)(
            AddressOf __Query_Executing, AddressOf __Query_Executed, AddressOf __Query_Failed)

        ' Database Authentication
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
        Private Shared ReadOnly ___DatabaseAuthEntry As DatabaseAuthEntry(Of EventsDataService) = New DatabaseAuthEntry(Of EventsDataService)(AddressOf __EventsData_InitializingConnection)

        ''' <summary>
        ''' Private, so no instance is ever created; every member is reached through the Shared
        ''' fields above.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The check receives only d and never an entity, so whatever it decides applies to the
        ''' whole Catagories set at once. The row itself reaches only the hooks and Validate, which
        ''' take e.
        ''' </summary>
        Private Shared Function __Catagories_CanInsert(
                    d As EventsDataService) As System.Boolean
            ' Every permission check in this class returns True without reading d, so no caller is
            ' refused insert, update, delete or read at this level. Changing one check affects
            ' only its own set and operation.
            Return True
        End Function

        ''' <summary>
        ''' Update check for Catagories. Its result does not depend on d, so every call gives the
        ''' same answer.
        ''' </summary>
        Private Shared Function __Catagories_CanUpdate(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Delete check. Because it sees no entity, it cannot tell one Catagory from another and
        ''' answers alike for every delete on the set.
        ''' </summary>
        Private Shared Function __Catagories_CanDelete(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Read check for the set as a whole. It is separate from __Catagories_Filter: this returns
        ''' a single yes or no, while Filter returns a per-row predicate, which here is Nothing.
        ''' </summary>
        Private Shared Function __Catagories_CanRead(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Inserting runs before the row is saved, so changes made to e here would be stored;
        ''' Inserted runs afterwards. Every before/after pair in this class is empty, so entities
        ''' are saved exactly as submitted.
        ''' </summary>
        Private Shared Sub __Catagories_Inserting(
                    d As EventsDataService,
                    e As Catagory)
        End Sub

        ''' <summary>
        ''' Takes the same arguments as Inserting. Only the slot it fills in __CatagoriesEntry marks
        ''' it as the after-insert hook.
        ''' </summary>
        Private Shared Sub __Catagories_Inserted(
                    d As EventsDataService,
                    e As Catagory)
        End Sub

        ''' <summary>
        ''' Receives the service and the entity being updated. Because DetailsClass is nested in
        ''' EventsDataService, a body here could read d's Private Application and DataWorkspace
        ''' properties.
        ''' </summary>
        Private Shared Sub __Catagories_Updating(
                    d As EventsDataService,
                    e As Catagory)
        End Sub

        Private Shared Sub __Catagories_Updated(
                    d As EventsDataService,
                    e As Catagory)
        End Sub

        ''' <summary>
        ''' Deleting gets the entity that is about to be removed. Its empty body adds no check on
        ''' that entity before the delete.
        ''' </summary>
        Private Shared Sub __Catagories_Deleting(
                    d As EventsDataService,
                    e As Catagory)
        End Sub

        Private Shared Sub __Catagories_Deleted(
                    d As EventsDataService,
                    e As Catagory)
        End Sub

        ''' <summary>
        ''' Adds nothing to results, so every Catagory passes this step. Any error added to results
        ''' would reject that entity.
        ''' </summary>
        Private Shared Sub __Catagories_Validate(
                    d As EventsDataService,
                    e As Catagory,
                    results As EntitySetValidationResultsBuilder)
        End Sub

        ''' <summary>
        ''' Returns an Expression(Of Func(Of Catagory, Boolean)) rather than a compiled delegate. A
        ''' predicate written here therefore stays an expression tree that a LINQ query provider can
        ''' inspect and translate.
        ''' </summary>
        Private Shared Function __Catagories_Filter(
                    d As EventsDataService) As System.Linq.Expressions.Expression(Of System.Func(Of Catagory, Boolean))
            ' Nothing supplies no extra predicate, so reads return every row the query itself
            ' selects. A non-Nothing expression would apply to each query on this set.
            Return Nothing
        End Function

        ''' <summary>
        ''' Depts follows the same pattern as Catagories: all checks pass, the hooks are empty,
        ''' Validate adds nothing and Filter returns Nothing.
        ''' </summary>
        Private Shared Function __Depts_CanInsert(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Returns True whatever state d is in; nothing about the caller or the workspace reaches
        ''' this decision.
        ''' </summary>
        Private Shared Function __Depts_CanUpdate(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __Depts_CanDelete(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __Depts_CanRead(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Before-insert hook for Dept. It is bound only in __DeptsEntry, so a body added here runs
        ''' for Dept inserts alone.
        ''' </summary>
        Private Shared Sub __Depts_Inserting(
                    d As EventsDataService,
                    e As Dept)
        End Sub

        Private Shared Sub __Depts_Inserted(
                    d As EventsDataService,
                    e As Dept)
        End Sub

        Private Shared Sub __Depts_Updating(
                    d As EventsDataService,
                    e As Dept)
        End Sub

        Private Shared Sub __Depts_Updated(
                    d As EventsDataService,
                    e As Dept)
        End Sub

        Private Shared Sub __Depts_Deleting(
                    d As EventsDataService,
                    e As Dept)
        End Sub

        Private Shared Sub __Depts_Deleted(
                    d As EventsDataService,
                    e As Dept)
        End Sub

        ''' <summary>
        ''' Validate for Dept adds nothing to results, so a Dept passes this step whatever its field
        ''' values are.
        ''' </summary>
        Private Shared Sub __Depts_Validate(
                    d As EventsDataService,
                    e As Dept,
                    results As EntitySetValidationResultsBuilder)
        End Sub

        ''' <summary>
        ''' The Nothing returned here means no predicate at all, not a predicate that rejects every
        ''' row.
        ''' </summary>
        Private Shared Function __Depts_Filter(
                    d As EventsDataService) As System.Linq.Expressions.Expression(Of System.Func(Of Dept, Boolean))
            Return Nothing
        End Function

        ''' <summary>
        ''' EventItems has the same open rules. Any rule between items and their schedule events
        ''' would have to start in these handlers.
        ''' </summary>
        Private Shared Function __EventItems_CanInsert(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Update check for EventItems. It gets only the service d and never the item being
        ''' updated.
        ''' </summary>
        Private Shared Function __EventItems_CanUpdate(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __EventItems_CanDelete(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __EventItems_CanRead(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Before-insert hook for EventItem. Like every hook in this class it takes d first and e
        ''' second, matching the delegate slot it fills.
        ''' </summary>
        Private Shared Sub __EventItems_Inserting(
                    d As EventsDataService,
                    e As EventItem)
        End Sub

        Private Shared Sub __EventItems_Inserted(
                    d As EventsDataService,
                    e As EventItem)
        End Sub

        Private Shared Sub __EventItems_Updating(
                    d As EventsDataService,
                    e As EventItem)
        End Sub

        Private Shared Sub __EventItems_Updated(
                    d As EventsDataService,
                    e As EventItem)
        End Sub

        Private Shared Sub __EventItems_Deleting(
                    d As EventsDataService,
                    e As EventItem)
        End Sub

        Private Shared Sub __EventItems_Deleted(
                    d As EventsDataService,
                    e As EventItem)
        End Sub

        ''' <summary>
        ''' results is the only output of this Sub. Since nothing is added, two EventItem rows with
        ''' identical values both pass this step.
        ''' </summary>
        Private Shared Sub __EventItems_Validate(
                    d As EventsDataService,
                    e As EventItem,
                    results As EntitySetValidationResultsBuilder)
        End Sub

        ''' <summary>
        ''' The Func is over EventItem, so a predicate here could test only EventItem members.
        ''' </summary>
        Private Shared Function __EventItems_Filter(
                    d As EventsDataService) As System.Linq.Expressions.Expression(Of System.Func(Of EventItem, Boolean))
            Return Nothing
        End Function

        ''' <summary>
        ''' ScheduleEvents is fully open: no permission check, validation or row filter stops any
        ''' change or read.
        ''' </summary>
        Private Shared Function __ScheduleEvents_CanInsert(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __ScheduleEvents_CanUpdate(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __ScheduleEvents_CanDelete(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Read check for ScheduleEvents. It answers for the whole set, so it cannot hide some
        ''' events while showing others; that per-row choice belongs to the Filter slot.
        ''' </summary>
        Private Shared Function __ScheduleEvents_CanRead(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Sub __ScheduleEvents_Inserting(
                    d As EventsDataService,
                    e As ScheduleEvent)
        End Sub

        Private Shared Sub __ScheduleEvents_Inserted(
                    d As EventsDataService,
                    e As ScheduleEvent)
        End Sub

        ''' <summary>
        ''' Before-update hook for ScheduleEvent. Its empty body leaves every pending change on e as
        ''' the caller made it.
        ''' </summary>
        Private Shared Sub __ScheduleEvents_Updating(
                    d As EventsDataService,
                    e As ScheduleEvent)
        End Sub

        Private Shared Sub __ScheduleEvents_Updated(
                    d As EventsDataService,
                    e As ScheduleEvent)
        End Sub

        Private Shared Sub __ScheduleEvents_Deleting(
                    d As EventsDataService,
                    e As ScheduleEvent)
        End Sub

        Private Shared Sub __ScheduleEvents_Deleted(
                    d As EventsDataService,
                    e As ScheduleEvent)
        End Sub

        ''' <summary>
        ''' Validate for ScheduleEvent adds nothing, so, for example, two events with identical
        ''' values both pass this step.
        ''' </summary>
        Private Shared Sub __ScheduleEvents_Validate(
                    d As EventsDataService,
                    e As ScheduleEvent,
                    results As EntitySetValidationResultsBuilder)
        End Sub

        ''' <summary>
        ''' The Func type is over ScheduleEvent. Returning Nothing keeps this set's reads limited
        ''' only by the query itself.
        ''' </summary>
        Private Shared Function __ScheduleEvents_Filter(
                    d As EventsDataService) As System.Linq.Expressions.Expression(Of System.Func(Of ScheduleEvent, Boolean))
            Return Nothing
        End Function

        ''' <summary>
        ''' ScheduleEventTests keeps the same defaults. Each set's handlers are independent, so a
        ''' change here leaves the other sets untouched.
        ''' </summary>
        Private Shared Function __ScheduleEventTests_CanInsert(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Update check for ScheduleEventTests. It ignores d and returns the constant True.
        ''' </summary>
        Private Shared Function __ScheduleEventTests_CanUpdate(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __ScheduleEventTests_CanDelete(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __ScheduleEventTests_CanRead(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Before-insert hook for ScheduleEventTest. The empty body leaves e as submitted.
        ''' </summary>
        Private Shared Sub __ScheduleEventTests_Inserting(
                    d As EventsDataService,
                    e As ScheduleEventTest)
        End Sub

        Private Shared Sub __ScheduleEventTests_Inserted(
                    d As EventsDataService,
                    e As ScheduleEventTest)
        End Sub

        Private Shared Sub __ScheduleEventTests_Updating(
                    d As EventsDataService,
                    e As ScheduleEventTest)
        End Sub

        Private Shared Sub __ScheduleEventTests_Updated(
                    d As EventsDataService,
                    e As ScheduleEventTest)
        End Sub

        Private Shared Sub __ScheduleEventTests_Deleting(
                    d As EventsDataService,
                    e As ScheduleEventTest)
        End Sub

        Private Shared Sub __ScheduleEventTests_Deleted(
                    d As EventsDataService,
                    e As ScheduleEventTest)
        End Sub

        ''' <summary>
        ''' Adds no results for ScheduleEventTest, so any row of this type passes this step.
        ''' </summary>
        Private Shared Sub __ScheduleEventTests_Validate(
                    d As EventsDataService,
                    e As ScheduleEventTest,
                    results As EntitySetValidationResultsBuilder)
        End Sub

        ''' <summary>
        ''' Filter for ScheduleEventTest. It is typed by ScheduleEventTest rather than
        ''' ScheduleEvent, so the two sets' filters cannot be shared.
        ''' </summary>
        Private Shared Function __ScheduleEventTests_Filter(
                    d As EventsDataService) As System.Linq.Expressions.Expression(Of System.Func(Of ScheduleEventTest, Boolean))
            Return Nothing
        End Function

        ''' <summary>
        ''' Sites uses the same defaults as every other set.
        ''' </summary>
        Private Shared Function __Sites_CanInsert(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Update check for Sites. It takes no entity, so it gives one answer for all Sites.
        ''' </summary>
        Private Shared Function __Sites_CanUpdate(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __Sites_CanDelete(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __Sites_CanRead(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Before-insert hook for Site. It receives the new Site as e and d as the service handling
        ''' the request.
        ''' </summary>
        Private Shared Sub __Sites_Inserting(
                    d As EventsDataService,
                    e As Site)
        End Sub

        Private Shared Sub __Sites_Inserted(
                    d As EventsDataService,
                    e As Site)
        End Sub

        Private Shared Sub __Sites_Updating(
                    d As EventsDataService,
                    e As Site)
        End Sub

        Private Shared Sub __Sites_Updated(
                    d As EventsDataService,
                    e As Site)
        End Sub

        Private Shared Sub __Sites_Deleting(
                    d As EventsDataService,
                    e As Site)
        End Sub

        Private Shared Sub __Sites_Deleted(
                    d As EventsDataService,
                    e As Site)
        End Sub

        ''' <summary>
        ''' Validate for Site adds nothing, so an empty or incomplete Site passes this step.
        ''' </summary>
        Private Shared Sub __Sites_Validate(
                    d As EventsDataService,
                    e As Site,
                    results As EntitySetValidationResultsBuilder)
        End Sub

        ''' <summary>
        ''' Filter for Site. Nothing here means Site reads are narrowed only by the query itself.
        ''' </summary>
        Private Shared Function __Sites_Filter(
                    d As EventsDataService) As System.Linq.Expressions.Expression(Of System.Func(Of Site, Boolean))
            Return Nothing
        End Function

        ''' <summary>
        ''' Users returns True for every check and applies no filter. Any caller of this set can
        ''' read and change every User row.
        ''' </summary>
        Private Shared Function __Users_CanInsert(
                    d As EventsDataService) As System.Boolean
            ' Returns True without reading d, so nothing about the caller reaches this decision
            ' for User inserts.
            Return True
        End Function

        Private Shared Function __Users_CanUpdate(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __Users_CanDelete(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        Private Shared Function __Users_CanRead(
                    d As EventsDataService) As System.Boolean
            Return True
        End Function

        ''' <summary>
        ''' Before-insert hook for User. The empty body stores the User exactly as it arrives in e.
        ''' </summary>
        Private Shared Sub __Users_Inserting(
                    d As EventsDataService,
                    e As User)
        End Sub

        Private Shared Sub __Users_Inserted(
                    d As EventsDataService,
                    e As User)
        End Sub

        Private Shared Sub __Users_Updating(
                    d As EventsDataService,
                    e As User)
        End Sub

        Private Shared Sub __Users_Updated(
                    d As EventsDataService,
                    e As User)
        End Sub

        Private Shared Sub __Users_Deleting(
                    d As EventsDataService,
                    e As User)
        End Sub

        Private Shared Sub __Users_Deleted(
                    d As EventsDataService,
                    e As User)
        End Sub

        ''' <summary>
        ''' Validate for User adds nothing to results. A User row passes this step with any field
        ''' values, including values that duplicate an existing row.
        ''' </summary>
        Private Shared Sub __Users_Validate(
                    d As EventsDataService,
                    e As User,
                    results As EntitySetValidationResultsBuilder)
        End Sub

        ''' <summary>
        ''' Filter for User. The Expression return type would accept a predicate over User, but
        ''' Nothing is returned.
        ''' </summary>
        Private Shared Function __Users_Filter(
                    d As EventsDataService) As System.Linq.Expressions.Expression(Of System.Func(Of User, Boolean))
            Return Nothing
        End Function

        ''' <summary>
        ''' r comes from the caller and is returned unchanged. For example, r = False yields False
        ''' and r = True yields True, so the hook is the identity on its input.
        ''' </summary>
        Private Shared Function __SaveChanges_CanExecute(
                    d As EventsDataService, r As Boolean) As Boolean
            ' Passes r, the decision already reached for this save, straight through. This hook
            ' never blocks a save that would otherwise run and never allows one that would not.
            Return r
        End Function

        ''' <summary>
        ''' Executing and Executed bracket each save. args is never read, so saves run unaltered.
        ''' </summary>
        Private Shared Sub __SaveChanges_Executing(
                    d As EventsDataService, args As Object())
        End Sub

        ''' <summary>
        ''' Takes the same d and args as Executing. args is an Object array whose contents neither
        ''' hook inspects.
        ''' </summary>
        Private Shared Sub __SaveChanges_Executed(
                    d As EventsDataService, args As Object())
        End Sub

        ''' <summary>
        ''' Receives the exception from a failed save. Nothing is logged or changed here.
        ''' </summary>
        Private Shared Sub __SaveChanges_Failed(
                    d As EventsDataService, args As Object(), ex As System.Exception)
        End Sub

        ''' <summary>
        ''' Runs before each query on this service. The descriptor is not read, so queries run as
        ''' issued.
        ''' </summary>
        Private Shared Sub __Query_Executing(
                    d As EventsDataService,
                    queryDescriptor As QueryExecutingDescriptor)
        End Sub

        ''' <summary>
        ''' The Executed stage receives a QueryExecutedDescriptor. The empty body changes nothing
        ''' after a query completes.
        ''' </summary>
        Private Shared Sub __Query_Executed(
                    d As EventsDataService,
                    queryDescriptor As QueryExecutedDescriptor)
        End Sub

        ''' <summary>
        ''' The Failed stage takes a QueryExecuteFailedDescriptor, a different type from the other
        ''' two stages. The empty body neither records nor throws anything.
        ''' </summary>
        Private Shared Sub __Query_Failed(
                    d As EventsDataService,
                    queryDescriptor As QueryExecuteFailedDescriptor)
        End Sub

        ''' <summary>
        ''' Called while the database connection is being prepared. The empty body leaves the
        ''' connection exactly as configured.
        ''' </summary>
        Private Shared Sub __EventsData_InitializingConnection(
                    d As EventsDataService, state As DatabaseConnectionState)
        End Sub

    End Class

End Class
