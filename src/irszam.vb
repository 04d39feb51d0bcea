Option Strict Off
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

'''<summary>
''' There are no comments for midabex_settingsModel.irszam in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabex_settingsModel", Name:="irszam"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class irszam
    Inherits EntityObject
    
    '''<summary>
    ''' Create a new irszam object.
    '''</summary>
    '''<param name="id">Initial value of the id property.</param>
    Public Shared Function Createirszam(ByVal id As Integer) As irszam
        ' Only the key is set; telepules, irsz and szolg start as Nothing.
        Dim irszam As irszam = New irszam()
        irszam.id = id
        Return irszam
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
            ' id is the entity key, so ReportPropertyChanging throws if it is changed after the
            ' object has a key in a context.
            Me.ReportPropertyChanging("id")
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
        End Set
    End Property
    Private _id As Integer
    
    '''<summary>
    ''' There are no comments for Property telepules in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property telepules() As String
        Get
            Return Me._telepules
        End Get
        Set
            ' Raising Changing before the assignment and Changed after it lets the context record
            ' the old value and mark the row modified.
            Me.ReportPropertyChanging("telepules")
            Me._telepules = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("telepules")
        End Set
    End Property
    Private _telepules As String
    
    '''<summary>
    ''' There are no comments for Property irsz in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property irsz() As String
        Get
            Return Me._irsz
        End Get
        Set
            Me.ReportPropertyChanging("irsz")
            ' The postcode is kept as text with no format or length check. Any string or Nothing
            ' is accepted, so callers must enforce valid postcodes.
            Me._irsz = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("irsz")
        End Set
    End Property
    Private _irsz As String
    
    '''<summary>
    ''' There are no comments for Property szolg in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property szolg() As Nullable(Of Integer)
        Get
            Return Me._szolg
        End Get
        Set
            Me.ReportPropertyChanging("szolg")
            ' The Nullable overload accepts Nothing, so szolg may be null.
            Me._szolg = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("szolg")
        End Set
    End Property
    Private _szolg As Nullable(Of Integer)
    
End Class
