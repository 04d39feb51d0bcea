Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="megallapodasok"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class megallapodasok
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new megallapodasok object.
    '''</summary>
    '''<param name="id">Initial value of the id property.</param>
    Public Shared Function Createmegallapodasok(ByVal id As Integer) As megallapodasok
        Dim megallapodasok As New megallapodasok()
        megallapodasok.id = id
        Return megallapodasok
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>  _
    <DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            Me.OnidChanging(value)
            Me.ReportPropertyChanging("id")
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
            Me.OnidChanged()
        End Set
    End Property
    Private _id As Integer
    Partial Private Sub OnidChanging(ByVal value As Integer)
    End Sub
    Partial Private Sub OnidChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property azonosito() As String
        Get
            Return Me._azonosito
        End Get
        Set
            Me.OnazonositoChanging(value)
            Me.ReportPropertyChanging("azonosito")
            Me._azonosito = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("azonosito")
            Me.OnazonositoChanged()
        End Set
    End Property
    Private _azonosito As String
    Partial Private Sub OnazonositoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnazonositoChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property felvevohely_nev() As String
        Get
            Return Me._felvevohely_nev
        End Get
        Set
            Me.Onfelvevohely_nevChanging(value)
            Me.ReportPropertyChanging("felvevohely_nev")
            Me._felvevohely_nev = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("felvevohely_nev")
            Me.Onfelvevohely_nevChanged()
        End Set
    End Property
    Private _felvevohely_nev As String
    Partial Private Sub Onfelvevohely_nevChanging(ByVal value As String)
    End Sub
    Partial Private Sub Onfelvevohely_nevChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property felvevohely_irsz() As String
        Get
            Return Me._felvevohely_irsz
        End Get
        Set
            Me.Onfelvevohely_irszChanging(value)
            Me.ReportPropertyChanging("felvevohely_irsz")
            Me._felvevohely_irsz = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("felvevohely_irsz")
            Me.Onfelvevohely_irszChanged()
        End Set
    End Property
    Private _felvevohely_irsz As String
    Partial Private Sub Onfelvevohely_irszChanging(ByVal value As String)
    End Sub
    Partial Private Sub Onfelvevohely_irszChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property dijtablazat() As String
        Get
            Return Me._dijtablazat
        End Get
        Set
            Me.OndijtablazatChanging(value)
            Me.ReportPropertyChanging("dijtablazat")
            Me._dijtablazat = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("dijtablazat")
            Me.OndijtablazatChanged()
        End Set
    End Property
    Private _dijtablazat As String
    Partial Private Sub OndijtablazatChanging(ByVal value As String)
    End Sub
    Partial Private Sub OndijtablazatChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property orzesi_ido() As Global.System.Nullable(Of Integer)
        Get
            Return Me._orzesi_ido
        End Get
        Set
            Me.Onorzesi_idoChanging(value)
            Me.ReportPropertyChanging("orzesi_ido")
            Me._orzesi_ido = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("orzesi_ido")
            Me.Onorzesi_idoChanged()
        End Set
    End Property
    Private _orzesi_ido As Global.System.Nullable(Of Integer)
    Partial Private Sub Onorzesi_idoChanging(ByVal value As Global.System.Nullable(Of Integer))
    End Sub
    Partial Private Sub Onorzesi_idoChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property idogarancia() As Global.System.Nullable(Of Integer)
        Get
            Return Me._idogarancia
        End Get
        Set
            Me.OnidogaranciaChanging(value)
            Me.ReportPropertyChanging("idogarancia")
            Me._idogarancia = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("idogarancia")
            Me.OnidogaranciaChanged()
        End Set
    End Property
    Private _idogarancia As Global.System.Nullable(Of Integer)
    Partial Private Sub OnidogaranciaChanging(ByVal value As Global.System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnidogaranciaChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property dsz_mod() As String
        Get
            Return Me._dsz_mod
        End Get
        Set
            Me.Ondsz_modChanging(value)
            Me.ReportPropertyChanging("dsz_mod")
            Me._dsz_mod = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("dsz_mod")
            Me.Ondsz_modChanged()
        End Set
    End Property
    Private _dsz_mod As String
    Partial Private Sub Ondsz_modChanging(ByVal value As String)
    End Sub
    Partial Private Sub Ondsz_modChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property dijtablazat_netto_1() As String
        Get
            Return Me._dijtablazat_netto_1
        End Get
        Set
            Me.Ondijtablazat_netto_1Changing(value)
            Me.ReportPropertyChanging("dijtablazat_netto_1")
            Me._dijtablazat_netto_1 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("dijtablazat_netto_1")
            Me.Ondijtablazat_netto_1Changed()
        End Set
    End Property
    Private _dijtablazat_netto_1 As String
    Partial Private Sub Ondijtablazat_netto_1Changing(ByVal value As String)
    End Sub
    Partial Private Sub Ondijtablazat_netto_1Changed()
    End Sub

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_megallapodasok_feladojegyzekek", "feladojegyzekek"),  _
     DataMemberAttribute()>  _
    Public Property feladojegyzekek() As EntityCollection(Of feladojegyzekek)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of feladojegyzekek)("midabexModel.fk_megallapodasok_feladojegyzekek", "feladojegyzekek")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of feladojegyzekek)("midabexModel.fk_megallapodasok_feladojegyzekek", "feladojegyzekek", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_megallapodasok_feladok", "feladok"),  _
     DataMemberAttribute()>  _
    Public Property feladok() As EntityCollection(Of feladok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of feladok)("midabexModel.fk_megallapodasok_feladok", "feladok")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of feladok)("midabexModel.fk_megallapodasok_feladok", "feladok", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_irasvedett_megallapodas", "irasvedett_adatok"),  _
     DataMemberAttribute()>  _
    Public Property irasvedett_adatok() As irasvedett_adatok
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_megallapodas", "irasvedett_adatok").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_megallapodas", "irasvedett_adatok").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property irasvedett_adatokReference() As EntityReference(Of irasvedett_adatok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_megallapodas", "irasvedett_adatok")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_megallapodas", "irasvedett_adatok", value)
            End If
        End Set
    End Property

    #End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="partnerek"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class partnerek
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new partnerek object.
    '''</summary>
    '''<param name="id">Initial value of the id property.</param>
    Public Shared Function Createpartnerek(ByVal id As Integer) As partnerek
        Dim partnerek As New partnerek()
        partnerek.id = id
        Return partnerek
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            Me.OnidChanging(value)
            Me.ReportPropertyChanging("id")
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
            Me.OnidChanged()
        End Set
    End Property
    Private _id As Integer
    Partial Private Sub OnidChanging(ByVal value As Integer)
    End Sub
    Partial Private Sub OnidChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property nev() As String
        Get
            Return Me._nev
        End Get
        Set
            Me.OnnevChanging(value)
            Me.ReportPropertyChanging("nev")
            Me._nev = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("nev")
            Me.OnnevChanged()
        End Set
    End Property
    Private _nev As String
    Partial Private Sub OnnevChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnnevChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property telepules() As String
        Get
            Return Me._telepules
        End Get
        Set
            Me.OntelepulesChanging(value)
            Me.ReportPropertyChanging("telepules")
            Me._telepules = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("telepules")
            Me.OntelepulesChanged()
        End Set
    End Property
    Private _telepules As String
    Partial Private Sub OntelepulesChanging(ByVal value As String)
    End Sub
    Partial Private Sub OntelepulesChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cim() As String
        Get
            Return Me._cim
        End Get
        Set
            Me.OncimChanging(value)
            Me.ReportPropertyChanging("cim")
            Me._cim = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cim")
            Me.OncimChanged()
        End Set
    End Property
    Private _cim As String
    Partial Private Sub OncimChanging(ByVal value As String)
    End Sub
    Partial Private Sub OncimChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property irsz() As String
        Get
            Return Me._irsz
        End Get
        Set
            Me.OnirszChanging(value)
            Me.ReportPropertyChanging("irsz")
            Me._irsz = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("irsz")
            Me.OnirszChanged()
        End Set
    End Property
    Private _irsz As String
    Partial Private Sub OnirszChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnirszChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property email() As String
        Get
            Return Me._email
        End Get
        Set
            Me.OnemailChanging(value)
            Me.ReportPropertyChanging("email")
            Me._email = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("email")
            Me.OnemailChanged()
        End Set
    End Property
    Private _email As String
    Partial Private Sub OnemailChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnemailChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property telefon() As String
        Get
            Return Me._telefon
        End Get
        Set
            Me.OntelefonChanging(value)
            Me.ReportPropertyChanging("telefon")
            Me._telefon = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("telefon")
            Me.OntelefonChanged()
        End Set
    End Property
    Private _telefon As String
    Partial Private Sub OntelefonChanging(ByVal value As String)
    End Sub
    Partial Private Sub OntelefonChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ugyfeladat1() As String
        Get
            Return Me._ugyfeladat1
        End Get
        Set
            Me.Onugyfeladat1Changing(value)
            Me.ReportPropertyChanging("ugyfeladat1")
            Me._ugyfeladat1 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ugyfeladat1")
            Me.Onugyfeladat1Changed()
        End Set
    End Property
    Private _ugyfeladat1 As String
    Partial Private Sub Onugyfeladat1Changing(ByVal value As String)
    End Sub
    Partial Private Sub Onugyfeladat1Changed()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ugyfeladat2() As String
        Get
            Return Me._ugyfeladat2
        End Get
        Set
            Me.Onugyfeladat2Changing(value)
            Me.ReportPropertyChanging("ugyfeladat2")
            Me._ugyfeladat2 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ugyfeladat2")
            Me.Onugyfeladat2Changed()
        End Set
    End Property
    Private _ugyfeladat2 As String
    Partial Private Sub Onugyfeladat2Changing(ByVal value As String)
    End Sub
    Partial Private Sub Onugyfeladat2Changed()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property partnerkod() As String
        Get
            Return Me._partnerkod
        End Get
        Set
            Me.OnpartnerkodChanging(value)
            Me.ReportPropertyChanging("partnerkod")
            Me._partnerkod = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("partnerkod")
            Me.OnpartnerkodChanged()
        End Set
    End Property
    Private _partnerkod As String
    Partial Private Sub OnpartnerkodChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnpartnerkodChanged()
    End Sub

    #End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="ragszamok"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class ragszamok
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new ragszamok object.
    '''</summary>
    '''<param name="id">Initial value of the id property.</param>
    Public Shared Function Createragszamok(ByVal id As Integer) As ragszamok
        Dim ragszamok As New ragszamok()
        ragszamok.id = id
        Return ragszamok
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            Me.OnidChanging(value)
            Me.ReportPropertyChanging("id")
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
            Me.OnidChanged()
        End Set
    End Property
    Private _id As Integer
    Partial Private Sub OnidChanging(ByVal value As Integer)
    End Sub
    Partial Private Sub OnidChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property kezdo() As Global.System.Nullable(Of Integer)
        Get
            Return Me._kezdo
        End Get
        Set
            Me.OnkezdoChanging(value)
            Me.ReportPropertyChanging("kezdo")
            Me._kezdo = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("kezdo")
            Me.OnkezdoChanged()
        End Set
    End Property
    Private _kezdo As Global.System.Nullable(Of Integer)
    Partial Private Sub OnkezdoChanging(ByVal value As Global.System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnkezdoChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property zaro() As Global.System.Nullable(Of Integer)
        Get
            Return Me._zaro
        End Get
        Set
            Me.OnzaroChanging(value)
            Me.ReportPropertyChanging("zaro")
            Me._zaro = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("zaro")
            Me.OnzaroChanged()
        End Set
    End Property
    Private _zaro As Global.System.Nullable(Of Integer)
    Partial Private Sub OnzaroChanging(ByVal value As Global.System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnzaroChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property utolso() As Global.System.Nullable(Of Integer)
        Get
            Return Me._utolso
        End Get
        Set
            Me.OnutolsoChanging(value)
            Me.ReportPropertyChanging("utolso")
            Me._utolso = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("utolso")
            Me.OnutolsoChanged()
        End Set
    End Property
    Private _utolso As Global.System.Nullable(Of Integer)
    Partial Private Sub OnutolsoChanging(ByVal value As Global.System.Nullable(Of Integer))
    End Sub
    Partial Private Sub OnutolsoChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tipus() As String
        Get
            Return Me._tipus
        End Get
        Set
            Me.OntipusChanging(value)
            Me.ReportPropertyChanging("tipus")
            Me._tipus = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("tipus")
            Me.OntipusChanged()
        End Set
    End Property
    Private _tipus As String
    Partial Private Sub OntipusChanging(ByVal value As String)
    End Sub
    Partial Private Sub OntipusChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property felado_azonosito() As String
        Get
            Return Me._felado_azonosito
        End Get
        Set
            Me.Onfelado_azonositoChanging(value)
            Me.ReportPropertyChanging("felado_azonosito")
            Me._felado_azonosito = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("felado_azonosito")
            Me.Onfelado_azonositoChanged()
        End Set
    End Property
    Private _felado_azonosito As String
    Partial Private Sub Onfelado_azonositoChanging(ByVal value As String)
    End Sub
    Partial Private Sub Onfelado_azonositoChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property erv_veg() As Global.System.Nullable(Of Date)
        Get
            Return Me._erv_veg
        End Get
        Set
            Me.Onerv_vegChanging(value)
            Me.ReportPropertyChanging("erv_veg")
            Me._erv_veg = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("erv_veg")
            Me.Onerv_vegChanged()
        End Set
    End Property
    Private _erv_veg As Global.System.Nullable(Of Date)
    Partial Private Sub Onerv_vegChanging(ByVal value As Global.System.Nullable(Of Date))
    End Sub
    Partial Private Sub Onerv_vegChanged()
    End Sub

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_irasvedett_adat_ragszamok", "irasvedett_adatok"),  _
     DataMemberAttribute()>  _
    Public Property irasvedett_adatok() As irasvedett_adatok
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_adat_ragszamok", "irasvedett_adatok").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_adat_ragszamok", "irasvedett_adatok").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property irasvedett_adatokReference() As EntityReference(Of irasvedett_adatok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_adat_ragszamok", "irasvedett_adatok")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_adat_ragszamok", "irasvedett_adatok", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_ragszamok_kuldemenyek", "kuldemenyek"),  _
     DataMemberAttribute()>  _
    Public Property kuldemenyek() As EntityCollection(Of kuldemenyek)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of kuldemenyek)("midabexModel.fk_ragszamok_kuldemenyek", "kuldemenyek")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of kuldemenyek)("midabexModel.fk_ragszamok_kuldemenyek", "kuldemenyek", value)
            End If
        End Set
    End Property

    #End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="szamlaszamok"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Partial Public Class szamlaszamok
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new szamlaszamok object.
    '''</summary>
    '''<param name="id">Initial value of the id property.</param>
    Public Shared Function Createszamlaszamok(ByVal id As Integer) As szamlaszamok
        Dim szamlaszamok As New szamlaszamok()
        szamlaszamok.id = id
        Return szamlaszamok
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            Me.OnidChanging(value)
            Me.ReportPropertyChanging("id")
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
            Me.OnidChanged()
        End Set
    End Property
    Private _id As Integer
    Partial Private Sub OnidChanging(ByVal value As Integer)
    End Sub
    Partial Private Sub OnidChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property azonosito() As String
        Get
            Return Me._azonosito
        End Get
        Set
            Me.OnazonositoChanging(value)
            Me.ReportPropertyChanging("azonosito")
            Me._azonosito = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("azonosito")
            Me.OnazonositoChanged()
        End Set
    End Property
    Private _azonosito As String
    Partial Private Sub OnazonositoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnazonositoChanged()
    End Sub
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property szamlaszam() As String
        Get
            Return Me._szamlaszam
        End Get
        Set
            Me.OnszamlaszamChanging(value)
            Me.ReportPropertyChanging("szamlaszam")
            Me._szamlaszam = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("szamlaszam")
            Me.OnszamlaszamChanged()
        End Set
    End Property
    Private _szamlaszam As String
    Partial Private Sub OnszamlaszamChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnszamlaszamChanged()
    End Sub

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_szamlaszamok_bizonylatok", "bizonylatok"),  _
     DataMemberAttribute()>  _
    Public Property bizonylatok() As EntityCollection(Of bizonylatok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of bizonylatok)("midabexModel.fk_szamlaszamok_bizonylatok", "bizonylatok")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of bizonylatok)("midabexModel.fk_szamlaszamok_bizonylatok", "bizonylatok", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_szamlaszam_feladojegyzekek", "feladojegyzekek"),  _
     DataMemberAttribute()>  _
    Public Property feladojegyzekek() As EntityCollection(Of feladojegyzekek)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of feladojegyzekek)("midabexModel.fk_szamlaszam_feladojegyzekek", "feladojegyzekek")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of feladojegyzekek)("midabexModel.fk_szamlaszam_feladojegyzekek", "feladojegyzekek", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_irasvedett_adat_szamlaszamok", "irasvedett_adatok"),  _
     DataMemberAttribute()>  _
    Public Property irasvedett_adatok() As irasvedett_adatok
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_adat_szamlaszamok", "irasvedett_adatok").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_adat_szamlaszamok", "irasvedett_adatok").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property irasvedett_adatokReference() As EntityReference(Of irasvedett_adatok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_adat_szamlaszamok", "irasvedett_adatok")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of irasvedett_adatok)("midabexModel.fk_irasvedett_adat_szamlaszamok", "irasvedett_adatok", value)
            End If
        End Set
    End Property

    #End Region

End Class
