Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' Egység lekérdezéséhoz amolyan barátabb módon a minId-vel
''' </summary>
Public Class KuldemenyCimhely

    Private _minid As Integer
    Public Property MinID() As Integer
        Get
            Return Me._minid
        End Get
        Set(ByVal value As Integer)
            Me._minid = value
        End Set
    End Property

    Private _cimzett_nev As String
    Public Property Cimzett_nev() As String
        Get
            Return Me._cimzett_nev
        End Get
        Set(ByVal value As String)
            Me._cimzett_nev = value
        End Set
    End Property
    Private _cimzett_telepules As String
    Public Property Cimzett_telepules() As String
        Get
            Return Me._cimzett_telepules
        End Get
        Set(ByVal value As String)
            Me._cimzett_telepules = value
        End Set
    End Property
    Private _cimzett_irsz As String
    Public Property Cimzett_irsz() As String
        Get
            Return Me._cimzett_irsz
        End Get
        Set(ByVal value As String)
            Me._cimzett_irsz = value
        End Set
    End Property
    Private _cimzett_cim As String
    Public Property Cimzett_cim() As String
        Get
            Return Me._cimzett_cim
        End Get
        Set(ByVal value As String)
            Me._cimzett_cim = value
        End Set
    End Property
    Private _darab As Integer
    Public Property darab() As Integer
        Get
            Return Me._darab
        End Get
        Set(ByVal value As Integer)
            Me._darab = value
        End Set
    End Property
    Public Sub New(pMinid As Integer)
        Me._minid = pMinid
    End Sub
    Public Sub New()

    End Sub
End Class

Public Class MegalapodasFeladoJegyzekJoin

    Private _megalapodas As megallapodasok
    Public Property Megalapodas() As megallapodasok
        Get
            Return Me._megalapodas
        End Get
        Set(ByVal value As megallapodasok)
            Me._megalapodas = value
        End Set
    End Property

    Private _feladojegyzek As feladojegyzekek
    Public Property FeladoJegyzek() As feladojegyzekek
        Get
            Return Me._feladojegyzek
        End Get
        Set(ByVal value As feladojegyzekek)
            Me._feladojegyzek = value
        End Set
    End Property

End Class


''' <summary>
''' There are no comments for midabexEntities in the schema.
''' </summary>
Public Class midabexEntities
    Inherits ObjectContext
    #Region "Constructors"

    ''' <summary>
    ''' Initializes a new midabexEntities object using the connection string found in the 'midabexEntities' section of the application configuration file.
    ''' </summary>
    Public Sub New()
        MyBase.New("name=midabexEntities", "midabexEntities")
    End Sub
    ''' <summary>
    ''' Initialize a new midabexEntities object.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "midabexEntities")
    End Sub
    ''' <summary>
    ''' Initialize a new midabexEntities object.
    ''' </summary>
    Public Sub New(ByVal connection As Global.System.Data.EntityClient.EntityConnection)
        MyBase.New(connection, "midabexEntities")
    End Sub

    #End Region

    #Region "ObjectSet Properties"

    ''' <summary>
    ''' There are no comments for beallitasok in the schema.
    ''' </summary>
    Public ReadOnly Property beallitasok() As ObjectQuery(Of beallitasok)
        Get
            If (Me._beallitasok Is Nothing) Then
                Me._beallitasok = MyBase.CreateQuery(Of beallitasok)("[beallitasok]")
            End If
            Return Me._beallitasok
        End Get
    End Property
    Private _beallitasok As ObjectQuery(Of beallitasok)

    ''' <summary>
    ''' There are no comments for bizonylatok in the schema.
    ''' </summary>
    Public ReadOnly Property bizonylatok() As ObjectQuery(Of bizonylatok)
        Get
            If (Me._bizonylatok Is Nothing) Then
                Me._bizonylatok = MyBase.CreateQuery(Of bizonylatok)("[bizonylatok]")
            End If
            Return Me._bizonylatok
        End Get
    End Property
    Private _bizonylatok As ObjectQuery(Of bizonylatok)

    ''' <summary>
    ''' There are no comments for feladojegyzekek in the schema.
    ''' </summary>
    Public ReadOnly Property feladojegyzekek() As ObjectQuery(Of feladojegyzekek)
        Get
            If (Me._feladojegyzekek Is Nothing) Then
                Me._feladojegyzekek = MyBase.CreateQuery(Of feladojegyzekek)("[feladojegyzekek]")
            End If
            Return Me._feladojegyzekek
        End Get
    End Property
    Private _feladojegyzekek As ObjectQuery(Of feladojegyzekek)

    ''' <summary>
    ''' There are no comments for feladok in the schema.
    ''' </summary>
    Public ReadOnly Property feladok() As ObjectQuery(Of feladok)
        Get
            If (Me._feladok Is Nothing) Then
                Me._feladok = MyBase.CreateQuery(Of feladok)("[feladok]")
            End If
            Return Me._feladok
        End Get
    End Property
    Private _feladok As ObjectQuery(Of feladok)

    ''' <summary>
    ''' There are no comments for irasvedett_adatok in the schema.
    ''' </summary>
    Public ReadOnly Property irasvedett_adatok() As ObjectQuery(Of irasvedett_adatok)
        Get
            If (Me._irasvedett_adatok Is Nothing) Then
                Me._irasvedett_adatok = MyBase.CreateQuery(Of irasvedett_adatok)("[irasvedett_adatok]")
            End If
            Return Me._irasvedett_adatok
        End Get
    End Property
    Private _irasvedett_adatok As ObjectQuery(Of irasvedett_adatok)

    ''' <summary>
    ''' There are no comments for kodkatalogus in the schema.
    ''' </summary>
    Public ReadOnly Property kodkatalogus() As ObjectQuery(Of kodkatalogus)
        Get
            If (Me._kodkatalogus Is Nothing) Then
                Me._kodkatalogus = MyBase.CreateQuery(Of kodkatalogus)("[kodkatalogus]")
            End If
            Return Me._kodkatalogus
        End Get
    End Property
    Private _kodkatalogus As ObjectQuery(Of kodkatalogus)

    ''' <summary>
    ''' There are no comments for kuldemenyek in the schema.
    ''' </summary>
    Public ReadOnly Property kuldemenyek() As ObjectQuery(Of kuldemenyek)
        Get
            If (Me._kuldemenyek Is Nothing) Then
                Me._kuldemenyek = MyBase.CreateQuery(Of kuldemenyek)("[kuldemenyek]")
            End If
            Return Me._kuldemenyek
        End Get
    End Property
    Private _kuldemenyek As ObjectQuery(Of kuldemenyek)

    ''' <summary>
    ''' There are no comments for megallapodasok in the schema.
    ''' </summary>
    Public ReadOnly Property megallapodasok() As ObjectQuery(Of megallapodasok)
        Get
            If (Me._megallapodasok Is Nothing) Then
                Me._megallapodasok = MyBase.CreateQuery(Of megallapodasok)("[megallapodasok]")
            End If
            Return Me._megallapodasok
        End Get
    End Property
    Private _megallapodasok As ObjectQuery(Of megallapodasok)

    ''' <summary>
    ''' There are no comments for partnerek in the schema.
    ''' </summary>
    Public ReadOnly Property partnerek() As ObjectQuery(Of partnerek)
        Get
            If (Me._partnerek Is Nothing) Then
                Me._partnerek = MyBase.CreateQuery(Of partnerek)("[partnerek]")
            End If
            Return Me._partnerek
        End Get
    End Property
    Private _partnerek As ObjectQuery(Of partnerek)

    ''' <summary>
    ''' There are no comments for ragszamok in the schema.
    ''' </summary>
    Public ReadOnly Property ragszamok() As ObjectQuery(Of ragszamok)
        Get
            If (Me._ragszamok Is Nothing) Then
                Me._ragszamok = MyBase.CreateQuery(Of ragszamok)("[ragszamok]")
            End If
            Return Me._ragszamok
        End Get
    End Property
    Private _ragszamok As ObjectQuery(Of ragszamok)

    ''' <summary>
    ''' There are no comments for szamlaszamok in the schema.
    ''' </summary>
    Public ReadOnly Property szamlaszamok() As ObjectQuery(Of szamlaszamok)
        Get
            If (Me._szamlaszamok Is Nothing) Then
                Me._szamlaszamok = MyBase.CreateQuery(Of szamlaszamok)("[szamlaszamok]")
            End If
            Return Me._szamlaszamok
        End Get
    End Property
    Private _szamlaszamok As ObjectQuery(Of szamlaszamok)

    #End Region

    #Region "AddTo Methods"

    ''' <summary>
    ''' Deprecated Method for adding a new object to the beallitasok EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddTobeallitasok(ByVal beallitasok As beallitasok)
        MyBase.AddObject("beallitasok", beallitasok)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the bizonylatok EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddTobizonylatok(ByVal bizonylatok As bizonylatok)
        MyBase.AddObject("bizonylatok", bizonylatok)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the feladojegyzekek EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddTofeladojegyzekek(ByVal feladojegyzekek As feladojegyzekek)
        MyBase.AddObject("feladojegyzekek", feladojegyzekek)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the feladok EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddTofeladok(ByVal feladok As feladok)
        MyBase.AddObject("feladok", feladok)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the irasvedett_adatok EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToirasvedett_adatok(ByVal irasvedett_adatok As irasvedett_adatok)
        MyBase.AddObject("irasvedett_adatok", irasvedett_adatok)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the kodkatalogus EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddTokodkatalogus(ByVal kodkatalogus As kodkatalogus)
        MyBase.AddObject("kodkatalogus", kodkatalogus)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the kuldemenyek EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddTokuldemenyek(ByVal kuldemenyek As kuldemenyek)
        MyBase.AddObject("kuldemenyek", kuldemenyek)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the megallapodasok EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddTomegallapodasok(ByVal megallapodasok As megallapodasok)
        MyBase.AddObject("megallapodasok", megallapodasok)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the partnerek EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddTopartnerek(ByVal partnerek As partnerek)
        MyBase.AddObject("partnerek", partnerek)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the ragszamok EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToragszamok(ByVal ragszamok As ragszamok)
        MyBase.AddObject("ragszamok", ragszamok)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the szamlaszamok EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToszamlaszamok(ByVal szamlaszamok As szamlaszamok)
        MyBase.AddObject("szamlaszamok", szamlaszamok)
    End Sub

    #End Region

End Class

''' <summary>
''' There are no comments for midabexModel.beallitasok in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="beallitasok")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class beallitasok
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new beallitasok object.
    ''' </summary>
    ''' <param name="kulcs">Initial value of the kulcs property.</param>
    Public Shared Function Createbeallitasok(ByVal kulcs As String) As beallitasok
        Dim beallitasok As New beallitasok()
        beallitasok.kulcs = kulcs
        Return beallitasok
    End Function

    #End Region

    #Region "Primitive Properties"

    ''' <summary>
    ''' There are no comments for kulcs in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property kulcs() As String
        Get
            Return Me._kulcs
        End Get
        Set
            Me.ReportPropertyChanging("kulcs")
            Me._kulcs = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("kulcs")
        End Set
    End Property
    Private _kulcs As String

    ''' <summary>
    ''' There are no comments for ertek in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property ertek() As String
        Get
            Return Me._ertek
        End Get
        Set
            Me.ReportPropertyChanging("ertek")
            Me._ertek = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ertek")
        End Set
    End Property
    Private _ertek As String

    #End Region

End Class

''' <summary>
''' There are no comments for midabexModel.bizonylatok in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="bizonylatok")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class bizonylatok
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new bizonylatok object.
    ''' </summary>
    ''' <param name="id">Initial value of the id property.</param>
    Public Shared Function Createbizonylatok(ByVal id As Integer) As bizonylatok
        Dim bizonylatok As New bizonylatok()
        bizonylatok.id = id
        Return bizonylatok
    End Function

    #End Region

    #Region "Primitive Properties"

    ''' <summary>
    ''' There are no comments for id in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            Me.ReportPropertyChanging("id")
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
        End Set
    End Property
    Private _id As Integer

    ''' <summary>
    ''' There are no comments for kk_1 in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property kk_1() As Global.System.Nullable(Of Integer)
        Get
            Return Me._kk_1
        End Get
        Set
            Me.ReportPropertyChanging("kk_1")
            Me._kk_1 = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("kk_1")
        End Set
    End Property
    Private _kk_1 As Global.System.Nullable(Of Integer)

    ''' <summary>
    ''' There are no comments for tetelek_szama in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property tetelek_szama() As Global.System.Nullable(Of Integer)
        Get
            Return Me._tetelek_szama
        End Get
        Set
            Me.ReportPropertyChanging("tetelek_szama")
            Me._tetelek_szama = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("tetelek_szama")
        End Set
    End Property
    Private _tetelek_szama As Global.System.Nullable(Of Integer)

    ''' <summary>
    ''' There are no comments for fizetendo_dij in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property fizetendo_dij() As Global.System.Nullable(Of Single)
        Get
            Return Me._fizetendo_dij
        End Get
        Set
            Me.ReportPropertyChanging("fizetendo_dij")
            Me._fizetendo_dij = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("fizetendo_dij")
        End Set
    End Property
    Private _fizetendo_dij As Global.System.Nullable(Of Single)

    #End Region

    #Region "Navigation Properties"

    ''' <summary>
    ''' There are no comments for feladojegyzekek in the schema.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_feladojegyzek_bizonylatok", "feladojegyzekek")> _
    Public Property feladojegyzekek() As feladojegyzekek
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladojegyzekek)("midabexModel.fk_feladojegyzek_bizonylatok", "feladojegyzekek").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladojegyzekek)("midabexModel.fk_feladojegyzek_bizonylatok", "feladojegyzekek").Value = value
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for feladojegyzekek in the schema.
    ''' </summary>
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property feladojegyzekekReference() As EntityReference(Of feladojegyzekek)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladojegyzekek)("midabexModel.fk_feladojegyzek_bizonylatok", "feladojegyzekek")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of feladojegyzekek)("midabexModel.fk_feladojegyzek_bizonylatok", "feladojegyzekek", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for szamlaszamok in the schema.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_szamlaszamok_bizonylatok", "szamlaszamok")> _
    Public Property szamlaszamok() As szamlaszamok
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of szamlaszamok)("midabexModel.fk_szamlaszamok_bizonylatok", "szamlaszamok").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of szamlaszamok)("midabexModel.fk_szamlaszamok_bizonylatok", "szamlaszamok").Value = value
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for szamlaszamok in the schema.
    ''' </summary>
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property szamlaszamokReference() As EntityReference(Of szamlaszamok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of szamlaszamok)("midabexModel.fk_szamlaszamok_bizonylatok", "szamlaszamok")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of szamlaszamok)("midabexModel.fk_szamlaszamok_bizonylatok", "szamlaszamok", value)
            End If
        End Set
    End Property

    #End Region

End Class

''' <summary>
''' There are no comments for midabexModel.feladojegyzekek in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="feladojegyzekek")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class feladojegyzekek
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new feladojegyzekek object.
    ''' </summary>
    ''' <param name="id">Initial value of the id property.</param>
    Public Shared Function Createfeladojegyzekek(ByVal id As Integer) As feladojegyzekek
        Dim feladojegyzekek As New feladojegyzekek()
        feladojegyzekek.id = id
        Return feladojegyzekek
    End Function

    #End Region

    #Region "Primitive Properties"

    ''' <summary>
    ''' There are no comments for id in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            Me.ReportPropertyChanging("id")
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
        End Set
    End Property
    Private _id As Integer

    ''' <summary>
    ''' There are no comments for datum_nyitas in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property datum_nyitas() As Global.System.Nullable(Of Date)
        Get
            Return Me._datum_nyitas
        End Get
        Set
            Me.ReportPropertyChanging("datum_nyitas")
            Me._datum_nyitas = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("datum_nyitas")
        End Set
    End Property
    Private _datum_nyitas As Global.System.Nullable(Of Date)

    ''' <summary>
    ''' There are no comments for allapot in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property allapot() As String
        Get
            Return Me._allapot
        End Get
        Set
            Me.ReportPropertyChanging("allapot")
            Me._allapot = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("allapot")
        End Set
    End Property
    Private _allapot As String

    ''' <summary>
    ''' There are no comments for datum_zaras in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property datum_zaras() As Global.System.Nullable(Of Date)
        Get
            Return Me._datum_zaras
        End Get
        Set
            Me.ReportPropertyChanging("datum_zaras")
            Me._datum_zaras = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("datum_zaras")
        End Set
    End Property
    Private _datum_zaras As Global.System.Nullable(Of Date)

    ''' <summary>
    ''' There are no comments for filename in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property filename() As String
        Get
            Return Me._filename
        End Get
        Set
            Me.ReportPropertyChanging("filename")
            Me._filename = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("filename")
        End Set
    End Property
    Private _filename As String

    ''' <summary>
    ''' There are no comments for e_jegyzek_allapot in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property e_jegyzek_allapot() As String
        Get
            Return Me._e_jegyzek_allapot
        End Get
        Set
            Me.ReportPropertyChanging("e_jegyzek_allapot")
            Me._e_jegyzek_allapot = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("e_jegyzek_allapot")
        End Set
    End Property
    Private _e_jegyzek_allapot As String

    ''' <summary>
    ''' There are no comments for jegyzeknev in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property jegyzeknev() As String
        Get
            Return Me._jegyzeknev
        End Get
        Set
            Me.ReportPropertyChanging("jegyzeknev")
            Me._jegyzeknev = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("jegyzeknev")
        End Set
    End Property
    Private _jegyzeknev As String

    ''' <summary>
    ''' There are no comments for datum_feladas in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property datum_feladas() As Global.System.Nullable(Of Date)
        Get
            Return Me._datum_feladas
        End Get
        Set
            Me.ReportPropertyChanging("datum_feladas")
            Me._datum_feladas = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("datum_feladas")
        End Set
    End Property
    Private _datum_feladas As Global.System.Nullable(Of Date)

    #End Region

    #Region "Navigation Properties"

    ''' <summary>
    ''' There are no comments for bizonylatok in the schema.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_feladojegyzek_bizonylatok", "bizonylatok")> _
    Public Property bizonylatok() As EntityCollection(Of bizonylatok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of bizonylatok)("midabexModel.fk_feladojegyzek_bizonylatok", "bizonylatok")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of bizonylatok)("midabexModel.fk_feladojegyzek_bizonylatok", "bizonylatok", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for feladok in the schema.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_felado_feladojegyzekek", "feladok")> _
    Public Property feladok() As feladok
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladok)("midabexModel.fk_felado_feladojegyzekek", "feladok").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladok)("midabexModel.fk_felado_feladojegyzekek", "feladok").Value = value
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for feladok in the schema.
    ''' </summary>
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property feladokReference() As EntityReference(Of feladok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladok)("midabexModel.fk_felado_feladojegyzekek", "feladok")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of feladok)("midabexModel.fk_felado_feladojegyzekek", "feladok", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for kuldemenyek in the schema.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_feladojegyzek_kuldemenyek", "kuldemenyek")> _
    Public Property kuldemenyek() As EntityCollection(Of kuldemenyek)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of kuldemenyek)("midabexModel.fk_feladojegyzek_kuldemenyek", "kuldemenyek")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of kuldemenyek)("midabexModel.fk_feladojegyzek_kuldemenyek", "kuldemenyek", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for megallapodasok in the schema.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_megallapodasok_feladojegyzekek", "megallapodasok")> _
    Public Property megallapodasok() As megallapodasok
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of megallapodasok)("midabexModel.fk_megallapodasok_feladojegyzekek", "megallapodasok").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of megallapodasok)("midabexModel.fk_megallapodasok_feladojegyzekek", "megallapodasok").Value = value
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for megallapodasok in the schema.
    ''' </summary>
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property megallapodasokReference() As EntityReference(Of megallapodasok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of megallapodasok)("midabexModel.fk_megallapodasok_feladojegyzekek", "megallapodasok")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of megallapodasok)("midabexModel.fk_megallapodasok_feladojegyzekek", "megallapodasok", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for szamlaszamok in the schema.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_szamlaszam_feladojegyzekek", "szamlaszamok")> _
    Public Property szamlaszamok() As szamlaszamok
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of szamlaszamok)("midabexModel.fk_szamlaszam_feladojegyzekek", "szamlaszamok").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of szamlaszamok)("midabexModel.fk_szamlaszam_feladojegyzekek", "szamlaszamok").Value = value
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for szamlaszamok in the schema.
    ''' </summary>
    <BrowsableAttribute(False)> _
    <DataMemberAttribute()> _
    Public Property szamlaszamokReference() As EntityReference(Of szamlaszamok)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of szamlaszamok)("midabexModel.fk_szamlaszam_feladojegyzekek", "szamlaszamok")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of szamlaszamok)("midabexModel.fk_szamlaszam_feladojegyzekek", "szamlaszamok", value)
            End If
        End Set
    End Property

    #End Region

End Class
