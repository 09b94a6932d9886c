' Defines the User entity, whose integer ID, UserName and PermLevel string can all be read and
' written. Each public property forwards to EntityDetails together with one shared entry from
' PropertySetProperties. Those entries carry delegates that reach either the per-instance storage
' fields in DetailsClass or the IImplementation object behind it. The shared constructor of
' DetailsClass builds the entity-level entry and makes sure the property entries exist before it
' finishes. ID has a setter at every level: on User, in its entry and in IImplementation.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports Microsoft.LightSwitch
Imports Microsoft.LightSwitch.Framework
Imports Microsoft.LightSwitch.Framework.Base
Imports Microsoft.LightSwitch.Details.Framework
Imports Microsoft.LightSwitch.Details.Framework.Base

<GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
Public NotInheritable Class User
    Inherits EntityObject(Of User, User.DetailsClass)

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Sub New()
        ' Chains to the set-taking constructor with Nothing, so a User made this way starts
        ' without an entity set but still gets the same setup.
        Me.New(Nothing)
    End Sub

    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Public Sub New(entitySet As Global.Microsoft.LightSwitch.Framework.EntitySet(Of User))
        ' The base constructor must run first, so Initialize is called on a fully built object
        ' before any getter below can reach the details state.
        MyBase.New(entitySet)
        EntityDetails(Of User, User.DetailsClass).Initialize(Me)
    End Sub

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Private ReadOnly Property Application As IApplication(Of Global.LightSwitchApplication.DataWorkspace)
        Get
            ' Returns the shared current application, the same instance for every User.
            Return Global.LightSwitchApplication.Application.Current
        End Get
    End Property

    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    <DebuggerNonUserCode>
    Private ReadOnly Property DataWorkspace As Global.LightSwitchApplication.DataWorkspace
        Get
            ' Follows details to entity set, data service and workspace; DirectCast throws
            ' InvalidCastException if that workspace is not a
            ' LightSwitchApplication.DataWorkspace.
            Return DirectCast(Me.Details.EntitySet.Details.DataService.Details.DataWorkspace, Global.LightSwitchApplication.DataWorkspace)
        End Get
    End Property

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property ID As Integer
        Get
            ' Values come from EntityDetails.GetValue with the shared ID entry, not from a field
            ' on this object.
            Return EntityDetails(Of User, User.DetailsClass).GetValue(Me, User.DetailsClass.PropertySetProperties.ID)
        End Get
        Set(value As Integer)
            ' ID can be assigned here, and the value goes through the same SetValue path as the
            ' string properties.
            EntityDetails(Of User, User.DetailsClass).SetValue(Me, User.DetailsClass.PropertySetProperties.ID, value)
        End Set
    End Property

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property UserName As String
        Get
            Return EntityDetails(Of User, User.DetailsClass).GetValue(Me, User.DetailsClass.PropertySetProperties.UserName)
        End Get
        Set(value As String)
            ' The write goes through the UserName entry rather than straight into _UserName, so
            ' the entry and the delegates it holds decide how the value is stored.
            EntityDetails(Of User, User.DetailsClass).SetValue(Me, User.DetailsClass.PropertySetProperties.UserName, value)
        End Set
    End Property

    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public Property PermLevel As String
        Get
            Return EntityDetails(Of User, User.DetailsClass).GetValue(Me, User.DetailsClass.PropertySetProperties.PermLevel)
        End Get
        Set(value As String)
            ' PermLevel is a plain String, and _PermLevel_Validate adds no results, so nothing in
            ' this class checks or limits its content.
            EntityDetails(Of User, User.DetailsClass).SetValue(Me, User.DetailsClass.PropertySetProperties.PermLevel, value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the per-instance storage for each User property and the shared entries that tie them
    ''' together; its type arguments fix the implementation interface, property set, command set and
    ''' method set the base class uses.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)>
    <DebuggerNonUserCode>
    <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
    Public NotInheritable Class DetailsClass
        Inherits EntityDetails(Of User, User.DetailsClass, User.DetailsClass.IImplementation, User.DetailsClass.PropertySet, EntityCommandSet(Of User, User.DetailsClass), EntityMethodSet(Of User, User.DetailsClass))

        ''' <summary>
        ''' Built once in the shared constructor and shared by every User, keeping the create,
        ''' created and save-with-errors delegates below.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private Shared ReadOnly __UserEntry As EntityDetails(Of User, User.DetailsClass).Entry

        ''' <summary>
        ''' Per-instance storage for ID, reached from the shared entry only through _ID_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _ID As EntityStorageProperty(Of User, User.DetailsClass, Integer).Data

        ''' <summary>
        ''' Per-instance storage for UserName, reached only through _UserName_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _UserName As EntityStorageProperty(Of User, User.DetailsClass, String).Data

        ''' <summary>
        ''' Per-instance storage for PermLevel, reached only through _PermLevel_Stub.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Private _PermLevel As EntityStorageProperty(Of User, User.DetailsClass, String).Data

        Shared Sub New()
            ' The three delegates let the shared entry create a User in a given set, react after
            ' creation and decide whether saving with errors is allowed.
            __UserEntry = New EntityDetails(Of User, User.DetailsClass).Entry(New Func(Of Global.Microsoft.LightSwitch.Framework.EntitySet(Of User), User)(AddressOf __User_CreateNew), New Action(Of User)(AddressOf __User_Created), New Func(Of User, Boolean)(AddressOf __User_AllowSaveWithErrors))
            ' The local is never used; reading this shared field makes sure the initializers of
            ' PropertySetProperties, which build all three property entries, have run before this
            ' constructor ends.
            Dim initializeEntry As EntityStorageProperty(Of User, User.DetailsClass, Integer).Entry = User.DetailsClass.PropertySetProperties.ID
        End Sub

        Private Shared Function __User_CreateNew(es As Global.Microsoft.LightSwitch.Framework.EntitySet(Of User)) As User
            ' Passes the set to the public constructor, so entities made through the entry get the
            ' same Initialize call as those made directly.
            Return New User(es)
        End Function

        ''' <summary>
        ''' Empty, so creating a User does nothing beyond construction.
        ''' </summary>
        Private Shared Sub __User_Created(e As User)
        End Sub

        Private Shared Function __User_AllowSaveWithErrors(e As User) As Boolean
            ' Answers False for every User, whatever its validation state.
            Return False
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Shadows hides the base members of the same names; these three return the base values
        ''' unchanged, and Properties is typed as PropertySet so the named accessors below need no
        ''' cast.
        ''' </summary>
        Public Shadows ReadOnly Property Commands As EntityCommandSet(Of User, User.DetailsClass)
            Get
                Return MyBase.Commands
            End Get
        End Property

        Public Shadows ReadOnly Property Methods As EntityMethodSet(Of User, User.DetailsClass)
            Get
                Return MyBase.Methods
            End Get
        End Property

        Public Shadows ReadOnly Property Properties As User.DetailsClass.PropertySet
            Get
                Return MyBase.Properties
            End Get
        End Property

        ''' <summary>
        ''' Gives named, typed access to the property objects the base set stores, each looked up by
        ''' its entry in PropertySetProperties.
        ''' </summary>
        <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <DebuggerNonUserCode>
        Public NotInheritable Class PropertySet
            Inherits EntityPropertySet(Of User, User.DetailsClass)

            Public Sub New()
            End Sub

            Public ReadOnly Property ID As EntityStorageProperty(Of User, User.DetailsClass, Integer)
                Get
                    ' TryCast yields Nothing rather than throwing if the stored item is not an
                    ' Integer storage property.
                    Return TryCast(MyBase.GetItem(User.DetailsClass.PropertySetProperties.ID), EntityStorageProperty(Of User, User.DetailsClass, Integer))
                End Get
            End Property

            Public ReadOnly Property UserName As EntityStorageProperty(Of User, User.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(User.DetailsClass.PropertySetProperties.UserName), EntityStorageProperty(Of User, User.DetailsClass, String))
                End Get
            End Property

            Public ReadOnly Property PermLevel As EntityStorageProperty(Of User, User.DetailsClass, String)
                Get
                    Return TryCast(MyBase.GetItem(User.DetailsClass.PropertySetProperties.PermLevel), EntityStorageProperty(Of User, User.DetailsClass, String))
                End Get
            End Property
        End Class

        ''' <summary>
        ''' One shared entry per property, each built once when this class initializes and carrying
        ''' the property name as a string plus the private shared delegates below.
        ''' </summary>
        <GeneratedCode("Microsoft.LightSwitch.BuildTasks.CodeGen", "12.1.0.0")>
        <EditorBrowsable(EditorBrowsableState.Never)>
        <DebuggerNonUserCode>
        Friend Class PropertySetProperties

            ''' <summary>
            ''' All six delegate slots are filled for ID, including _ID_SetImplementationValue,
            ''' since IImplementation declares ID with a setter.
            ''' </summary>
            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly ID As New EntityStorageProperty(Of User, User.DetailsClass, Integer).Entry("ID", New DetailsStub(Of User.DetailsClass, EntityStorageProperty(Of User, User.DetailsClass, Integer).Data)(AddressOf _ID_Stub), New Func(Of User, Boolean)(AddressOf _ID_ComputeIsReadOnly), New Action(Of User, EntityValidationResultsBuilder)(AddressOf _ID_Validate), New Func(Of User.DetailsClass, Integer)(AddressOf _ID_GetImplementationValue), New Action(Of User.DetailsClass, Integer)(AddressOf _ID_SetImplementationValue), New Action(Of User)(AddressOf _ID_OnValueChanged))

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly UserName As New EntityStorageProperty(Of User, User.DetailsClass, String).Entry("UserName", New DetailsStub(Of User.DetailsClass, EntityStorageProperty(Of User, User.DetailsClass, String).Data)(AddressOf _UserName_Stub), New Func(Of User, Boolean)(AddressOf _UserName_ComputeIsReadOnly), New Action(Of User, EntityValidationResultsBuilder)(AddressOf _UserName_Validate), New Func(Of User.DetailsClass, String)(AddressOf _UserName_GetImplementationValue), New Action(Of User.DetailsClass, String)(AddressOf _UserName_SetImplementationValue), New Action(Of User)(AddressOf _UserName_OnValueChanged))

            <DebuggerBrowsable(DebuggerBrowsableState.Never)>
            Public Shared ReadOnly PermLevel As New EntityStorageProperty(Of User, User.DetailsClass, String).Entry("PermLevel", New DetailsStub(Of User.DetailsClass, EntityStorageProperty(Of User, User.DetailsClass, String).Data)(AddressOf _PermLevel_Stub), New Func(Of User, Boolean)(AddressOf _PermLevel_ComputeIsReadOnly), New Action(Of User, EntityValidationResultsBuilder)(AddressOf _PermLevel_Validate), New Func(Of User.DetailsClass, String)(AddressOf _PermLevel_GetImplementationValue), New Action(Of User.DetailsClass, String)(AddressOf _PermLevel_SetImplementationValue), New Action(Of User)(AddressOf _PermLevel_OnValueChanged))

            <DebuggerNonUserCode>
            Public Sub New()
            End Sub

            Private Shared Sub _ID_Stub(c As DetailsCallback(Of User.DetailsClass, EntityStorageProperty(Of User, User.DetailsClass, Integer).Data), d As User.DetailsClass, sf As Object)
                ' Hands the callback this instance's _ID field together with sf, so the one shared
                ' stub serves every User instance.
                c.Invoke(d, d._ID, sf)
            End Sub

            Private Shared Function _ID_ComputeIsReadOnly(e As User) As Boolean
                ' Always False, so this hook never marks ID read-only.
                Return False
            End Function

            ''' <summary>
            ''' Empty, so ID adds no validation results; any Integer, including zero or a negative
            ''' value, passes it.
            ''' </summary>
            Private Shared Sub _ID_Validate(e As User, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _ID_GetImplementationValue(d As User.DetailsClass) As Integer
                ' Reads from the implementation object, not from _ID.
                Return d.ImplementationEntity.ID
            End Function

            Private Shared Sub _ID_SetImplementationValue(d As User.DetailsClass, v As Integer)
                ' Writes the new ID to the implementation object unchanged.
                d.ImplementationEntity.ID = v
            End Sub

            Private Shared Sub _ID_OnValueChanged(e As User)
            End Sub

            Private Shared Sub _UserName_Stub(c As DetailsCallback(Of User.DetailsClass, EntityStorageProperty(Of User, User.DetailsClass, String).Data), d As User.DetailsClass, sf As Object)
                ' Same pattern as _ID_Stub, handing over this instance's _UserName field.
                c.Invoke(d, d._UserName, sf)
            End Sub

            Private Shared Function _UserName_ComputeIsReadOnly(e As User) As Boolean
                Return False
            End Function

            ''' <summary>
            ''' Empty, so any UserName, including Nothing or an empty string, passes this hook
            ''' without results.
            ''' </summary>
            Private Shared Sub _UserName_Validate(e As User, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _UserName_GetImplementationValue(d As User.DetailsClass) As String
                Return d.ImplementationEntity.UserName
            End Function

            Private Shared Sub _UserName_SetImplementationValue(d As User.DetailsClass, v As String)
                ' Writes to the implementation object; the value is passed on unchanged.
                d.ImplementationEntity.UserName = v
            End Sub

            Private Shared Sub _UserName_OnValueChanged(e As User)
            End Sub

            Private Shared Sub _PermLevel_Stub(c As DetailsCallback(Of User.DetailsClass, EntityStorageProperty(Of User, User.DetailsClass, String).Data), d As User.DetailsClass, sf As Object)
                ' Hands over this instance's _PermLevel field so the shared entry can reach it.
                c.Invoke(d, d._PermLevel, sf)
            End Sub

            Private Shared Function _PermLevel_ComputeIsReadOnly(e As User) As Boolean
                ' Always False, so PermLevel stays editable as far as this hook goes.
                Return False
            End Function

            Private Shared Sub _PermLevel_Validate(e As User, r As EntityValidationResultsBuilder)
            End Sub

            Private Shared Function _PermLevel_GetImplementationValue(d As User.DetailsClass) As String
                ' Reads from the implementation object, not from _PermLevel.
                Return d.ImplementationEntity.PermLevel
            End Function

            Private Shared Sub _PermLevel_SetImplementationValue(d As User.DetailsClass, v As String)
                ' Writes the new PermLevel to the implementation object unchanged.
                d.ImplementationEntity.PermLevel = v
            End Sub

            Private Shared Sub _PermLevel_OnValueChanged(e As User)
            End Sub
        End Class

        ''' <summary>
        ''' Contract for the object behind ImplementationEntity; every property here has a setter,
        ''' which is why each entry above has a set delegate.
        ''' </summary>
        Public Interface IImplementation
            Inherits Global.Microsoft.LightSwitch.Internal.IEntityImplementation

            Property ID As Integer
            Property UserName As String
            Property PermLevel As String
        End Interface
    End Class

End Class
