Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

'''<summary>
''' There are no comments for midabex_settingsModel.databases in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabex_settingsModel", Name:="databases"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class databases
    Inherits EntityObject
    
    '''<summary>
    ''' Create a new databases object.
    '''</summary>
    '''<param name="id">Initial value of the id property.</param>
    Public Shared Function Createdatabases(ByVal id As Integer) As databases
        ' Only the key is set here. Every other property starts as Nothing, and is_default stays
        ' null rather than 0.
        Dim databases As databases = New databases()
        databases.id = id
        Return databases
    End Function
    
    '''<summary>
    ''' There are no comments for Property id in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            ' id is the entity key. Once the object has a key in a context, ReportPropertyChanging
            ' throws instead of allowing the change.
            Me.ReportPropertyChanging("id")
            ' ReportPropertyChanging must run before the assignment and ReportPropertyChanged
            ' after it. This lets the context keep the original value and mark the entity
            ' modified; without both, the edit is not tracked.
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
        End Set
    End Property
    Private _id As Integer
    
    '''<summary>
    ''' There are no comments for Property azonosito in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property azonosito() As String
        Get
            Return Me._azonosito
        End Get
        Set
            Me.ReportPropertyChanging("azonosito")
            ' The true argument marks the value nullable, so Nothing is accepted instead of
            ' raising a ConstraintException.
            Me._azonosito = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("azonosito")
        End Set
    End Property
    Private _azonosito As String
    
    '''<summary>
    ''' There are no comments for Property ceg_nev in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ceg_nev() As String
        Get
            Return Me._ceg_nev
        End Get
        Set
            Me.ReportPropertyChanging("ceg_nev")
            Me._ceg_nev = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ceg_nev")
        End Set
    End Property
    Private _ceg_nev As String
    
    '''<summary>
    ''' There are no comments for Property file_name in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property file_name() As String
        Get
            Return Me._file_name
        End Get
        Set
            Me.ReportPropertyChanging("file_name")
            Me._file_name = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("file_name")
        End Set
    End Property
    Private _file_name As String
    
    '''<summary>
    ''' There are no comments for Property is_default in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property is_default() As Nullable(Of Integer)
        Get
            Return Me._is_default
        End Get
        Set
            Me.ReportPropertyChanging("is_default")
            ' Both null and any integer pass; nothing here limits the flag to 0 or 1.
            Me._is_default = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("is_default")
        End Set
    End Property
    Private _is_default As Nullable(Of Integer)
    
End Class
