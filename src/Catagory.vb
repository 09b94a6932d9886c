
' Defines a data entity with an integer ID, a writable CatagoryName string and a one-to-many link
' to EventItem records, and sends every public property access through the LightSwitch details
' framework. Each public property calls a shared GetValue, SetValue or GetQuery helper with a key
' from PropertySetProperties. Each key is an entry holding delegates that read or write the
' per-instance Data fields of the nested DetailsClass, or the underlying IImplementation object.
' DetailsClass also gives typed views of the property set, commands and methods, and registers the
' create, created and save-with-errors callbacks. The constructor calls Initialize right after the
' base constructor, before any property can be read.
Partial Public NotInheritable Class Catagory
    Inherits Global.Microsoft.LightSwitch.Framework.Base.EntityObject(Of Catagory, Catagory.DetailsClass)

#Region "Constructors"
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Sub New()
        ' Passes Nothing as the entity set, so an entity built this way starts out attached to no
        ' set; the factory at __Catagory_CreateNew uses the other overload to bind one.
        MyClass.New(Nothing)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Sub New(ByVal entitySet As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Catagory))
        MyBase.New(entitySet)
        ' Runs after the base constructor so the entity object exists before its details object is
        ' attached; the property getters below all depend on that details object.
        Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass).Initialize(Me)
    End Sub

#End Region

#Region "Public Properties"

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Private ReadOnly Property Application() As Global.Microsoft.LightSwitch.IApplication(Of DataWorkspace)
        Get
            ' Returns the application-wide current instance rather than anything tied to this
            ' entity.
            Return Global.LightSwitchApplication.Application.Current
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Private ReadOnly Property DataWorkspace() As DataWorkspace
        Get
            ' Walks from this entity to its entity set, then to the set's data service and its
            ' workspace. CType throws InvalidCastException if that workspace is not this
            ' application's DataWorkspace type.
            Return CType(Me.Details.EntitySet.Details.DataService.Details.DataWorkspace,DataWorkspace)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public ReadOnly Property ID() As Integer
        Get
            ' There is no setter, and the ID entry in PropertySetProperties passes Nothing in
            ' place of a set-implementation delegate, so ID can only be read through this class.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass).GetValue(Of Integer)(Me, DetailsClass.PropertySetProperties.ID)
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public Property CatagoryName() As String
        Get
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass).GetValue(Of String)(Me, DetailsClass.PropertySetProperties.CatagoryName)
        End Get
        Set
            ' The value goes through the framework's SetValue with the CatagoryName entry instead
            ' of being stored directly, so the entry's validate and value-changed callbacks are
            ' available to it.
            Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass).SetValue(Of String)(Me, DetailsClass.PropertySetProperties.CatagoryName, Value)
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public ReadOnly Property EventItems() As Global.Microsoft.LightSwitch.Framework.EntityCollection(Of EventItem)
        Get
            ' Uses the same EventItems entry as EventItemsQuery: this getter yields the related
            ' records as an EntityCollection, while the query getter returns a queryable over the
            ' same relation.
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass).GetValue(Of EventItem)(Me, DetailsClass.PropertySetProperties.EventItems)
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
    Public ReadOnly Property EventItemsQuery() As Global.Microsoft.LightSwitch.IDataServiceQueryable(Of EventItem)
        Get
            Return Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass).GetQuery(Of EventItem)(Me, DetailsClass.PropertySetProperties.EventItems)
        End Get
    End Property

#End Region

End Class

#Region "Entity Details"

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>  _
Partial Public NotInheritable Class Catagory

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public NotInheritable Class DetailsClass
        Inherits Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass, Catagory.DetailsClass.IImplementation, Catagory.DetailsClass.PropertySet, Global.Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of Catagory, Catagory.DetailsClass), Global.Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of Catagory, Catagory.DetailsClass))

        Shared Sub New()
            ' Reading one shared field of PropertySetProperties forces that class's shared entries
            ' to initialize before DetailsClass is used; the local variable itself is never read.
            Dim initializeEntry As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, Integer).Entry = DetailsClass.PropertySetProperties.ID
        End Sub

        #Region "Lifetime Management"

        ''' <summary>
        ''' Registers three lifetime callbacks with the framework, in this order: a factory for new
        ''' instances, a hook run after creation, and a check for whether a save may go ahead while
        ''' validation errors exist.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private Shared ReadOnly __CatagoryEntry As Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass).Entry = New Global.Microsoft.LightSwitch.Details.Framework.Base.EntityDetails(Of Catagory, Catagory.DetailsClass).Entry(AddressOf __Catagory_CreateNew,  _
                    AddressOf __Catagory_Created,  _
                    AddressOf __Catagory_AllowSaveWithErrors)

        Private Shared Function __Catagory_CreateNew(ByVal es As Global.Microsoft.LightSwitch.Framework.EntitySet(Of Catagory)) As Catagory

            ' Unlike the parameterless constructor, this binds the new entity to the entity set
            ' the framework passes in.
            Return New Catagory(es)

        End Function

        ''' <summary>
        ''' Empty hook; any setup after creation would go here.
        ''' </summary>
        Private Shared Sub __Catagory_Created(Byval e As Catagory)
        End Sub

        Private Shared Function __Catagory_AllowSaveWithErrors(Byval e As Catagory) As Boolean
            Dim allow As Boolean
            ' allow is never assigned, so this returns False, the default value of Boolean.
            Return allow
        End Function

        #End Region

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Shadows the base member only to expose it with the concrete Catagory command-set type;
        ''' it returns the same object as MyBase.Commands.
        ''' </summary>
        Public Shadows ReadOnly Property Commands() As Global.Microsoft.LightSwitch.Details.Framework.EntityCommandSet(Of Catagory, Catagory.DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        Public Shadows ReadOnly Property Methods() As Global.Microsoft.LightSwitch.Details.Framework.EntityMethodSet(Of Catagory, Catagory.DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        ''' <summary>
        ''' Gives callers the typed PropertySet, so they can reach ID, CatagoryName and EventItems
        ''' without casting.
        ''' </summary>
        Public Shadows ReadOnly Property Properties() As Catagory.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"),  _
         Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public NotInheritable Class PropertySet
            Inherits Global.Microsoft.LightSwitch.Details.Framework.Base.EntityPropertySet(Of Catagory, Catagory.DetailsClass)

            Public Sub New()
                MyBase.New()
            End Sub

            Public ReadOnly Property ID() As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, Integer)
                Get
                    ' TryCast yields Nothing, rather than throwing, if the stored item is not an
                    ' integer storage property.
                    Return TryCast(Me.GetItem(Catagory.DetailsClass.PropertySetProperties.ID), Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, Integer))
                End Get
            End Property
            
            Public ReadOnly Property CatagoryName() As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, String)
                Get
                    Return TryCast(Me.GetItem(Catagory.DetailsClass.PropertySetProperties.CatagoryName), Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, String))
                End Get
            End Property
            
            Public ReadOnly Property EventItems() As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Catagory, Catagory.DetailsClass, EventItem)
                Get
                    Return TryCast(Me.GetItem(Catagory.DetailsClass.PropertySetProperties.EventItems), Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Catagory, Catagory.DetailsClass, EventItem))
                End Get
            End Property
            
        End Class

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0"),  _
         Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Class PropertySetProperties

            #Region "Property Entries"

            ''' <summary>
            ''' The arguments, in order, are the name, the storage stub, the read-only check, the
            ''' validator, the getter and the setter, then the value-changed hook. The setter slot
            ''' is Nothing, which keeps ID read-only.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly ID As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, Integer).Entry  = _
                New Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, Integer).Entry("ID",  _
                    AddressOf _ID_Stub,   _
                    AddressOf _ID_ComputeIsReadOnly,   _
                    AddressOf _ID_Validate,   _
                    AddressOf _ID_GetImplementationValue,   _
                    Nothing,   _
                    AddressOf _ID_OnValueChanged)
            ''' <summary>
            ''' Same layout as the ID entry, but it supplies a setter delegate, so CatagoryName can
            ''' be written through SetValue.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly CatagoryName As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, String).Entry  = _
                New Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, String).Entry("CatagoryName",  _
                    AddressOf _CatagoryName_Stub,   _
                    AddressOf _CatagoryName_ComputeIsReadOnly,   _
                    AddressOf _CatagoryName_Validate,   _
                    AddressOf _CatagoryName_GetImplementationValue,   _
                    AddressOf _CatagoryName_SetImplementationValue,   _
                    AddressOf _CatagoryName_OnValueChanged)
            ''' <summary>
            ''' A collection entry takes only a stub, a resolver for the referenced EventItem
            ''' entities, and a source for the underlying collection; it has no setter or validator
            ''' slots.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
            Public Shared ReadOnly EventItems As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Catagory, Catagory.DetailsClass, EventItem).Entry  = _
                New Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Catagory, Catagory.DetailsClass, EventItem).Entry("EventItems",  _
                    AddressOf _EventItems_Stub,   _
                    AddressOf _EventItems_GetReferencedEntities,   _
                    AddressOf _EventItems_GetEntityCollection)

            #End Region

            #Region "ID"

            Private Shared Sub _ID_Stub(Byval c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of Catagory.DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, Integer).Data), Byval d As Catagory.DetailsClass, Byval sf As Object)
                ' Hands this instance's own _ID storage to the callback, so shared entry code can
                ' reach per-instance data.
                c.Invoke(d, d._ID, sf)
            End Sub

            Private Shared Function _ID_ComputeIsReadOnly(Byval e As Catagory) As Boolean
                ' With or without the Server symbol the result is False, since an unassigned
                ' Boolean defaults to False.
                Dim result As Boolean
                #If Server Then
                result = False
                #End If
                Return result
            End Function

            Private Shared Sub _ID_Validate(Byval e As Catagory, Byval r As Global.Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _ID_GetImplementationValue(Byval d As Catagory.DetailsClass) As Integer
                ' Reads from the IImplementation object that backs this entity, not from the _ID
                ' storage field.
                Return d.ImplementationEntity.ID
            End Function


            Private Shared Sub _ID_OnValueChanged(Byval e As Catagory)
            End Sub

            #End Region

            #Region "CatagoryName"

            Private Shared Sub _CatagoryName_Stub(Byval c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of Catagory.DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, String).Data), Byval d As Catagory.DetailsClass, Byval sf As Object)
                ' Same pattern as the ID stub, but it passes the _CatagoryName storage instead.
                c.Invoke(d, d._CatagoryName, sf)
            End Sub

            Private Shared Function _CatagoryName_ComputeIsReadOnly(Byval e As Catagory) As Boolean
                Dim result As Boolean
                #If Server Then
                result = False
                #End If
                Return result
            End Function

            Private Shared Sub _CatagoryName_Validate(Byval e As Catagory, Byval r As Global.Microsoft.LightSwitch.EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _CatagoryName_GetImplementationValue(Byval d As Catagory.DetailsClass) As String
                Return d.ImplementationEntity.CatagoryName
            End Function

            Private Shared Sub _CatagoryName_SetImplementationValue(Byval d As Catagory.DetailsClass, Byval v As String) 
                ' Writes straight to the backing implementation object; the framework reaches it
                ' through the setter slot of the CatagoryName entry.
                d.ImplementationEntity.CatagoryName = v
            End Sub


            Private Shared Sub _CatagoryName_OnValueChanged(Byval e As Catagory)
            End Sub

            #End Region

            #Region "EventItems"

            Private Shared Sub _EventItems_Stub(Byval c As Global.Microsoft.LightSwitch.Details.Framework.Base.DetailsCallback(Of Catagory.DetailsClass, Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Catagory, Catagory.DetailsClass, EventItem).Data), Byval d As Catagory.DetailsClass, Byval sf As Object)
                c.Invoke(d, d._EventItems, sf)
            End Sub

            Private Shared Function _EventItems_GetReferencedEntities(Byval d As Catagory.DetailsClass) As System.Collections.Generic.IEnumerable(Of EventItem)
                ' Passes both the shared EventItems entry and this instance's _EventItems data, so
                ' the lookup uses the entry's definition together with this entity's own state.
                Return d.GetReferencedEntities(Of EventItem, EventItem.DetailsClass)(EventItems, d._EventItems)
            End Function

            Private Shared Function _EventItems_GetEntityCollection(Byval d As Catagory.DetailsClass) As System.Collections.IEnumerable
                ' Returns the untyped IEnumerable exposed by IImplementation.EventItems.
                Return d.ImplementationEntity.EventItems
            End Function

            #End Region

        End Class

        #Region "Properties"

        ''' <summary>
        ''' Each DetailsClass instance holds its own Data field for each property; the stubs in
        ''' PropertySetProperties are the only code here that passes these fields on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _ID As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, Integer).Data

        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _CatagoryName As Global.Microsoft.LightSwitch.Details.Framework.EntityStorageProperty(Of Catagory, Catagory.DetailsClass, String).Data

        <Global.System.Diagnostics.DebuggerBrowsableAttribute(Global.System.Diagnostics.DebuggerBrowsableState.Never)>  _
        Private _EventItems As Global.Microsoft.LightSwitch.Details.Framework.EntityCollectionProperty(Of Catagory, Catagory.DetailsClass, EventItem).Data

        #End Region

        ''' <summary>
        ''' Describes the backing object that the getters and setters above read and write. ID and
        ''' EventItems are read-only and CatagoryName is read-write, matching which entries have a
        ''' setter delegate.
        ''' </summary>
        Public Interface IImplementation
            Inherits Global.Microsoft.LightSwitch.Internal.IEntityImplementation

            ReadOnly Property ID() As Integer

            Property CatagoryName() As String

            ''' <summary>
            ''' Untyped, so it can be returned as is from _EventItems_GetEntityCollection.
            ''' </summary>
            ReadOnly Property EventItems() As System.Collections.IEnumerable

        End Interface
    
    End Class

End Class

#End Region
