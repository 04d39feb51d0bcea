' Defines Entity Framework entity classes whose instances an ObjectContext materializes, tracks
' and saves. Each scalar property wraps a private field and reports the change to the framework
' before and after the assignment, so the context can record original values and mark the entity
' modified. Each navigation property holds no field of its own; it asks the entity's
' RelationshipManager for the related end by association name and role, so both sides of a link
' share one relationship record. The association names in the attributes and in the getters must
' match the conceptual model exactly, or the lookup fails at run time.
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization


''' <summary>
''' Entity for the midabexModel type feladok. Each sender owns many feladojegyzekek and points to at
''' most one megallapodasok. IsReference:=true lets DataContractSerializer keep shared objects
''' and the cycles these navigation properties create, instead of failing on them.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="feladok"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class feladok
    Inherits EntityObject
    
    ''' <summary>
    ''' Backing field for the entity key; the factory assigns it through the id setter rather than
    ''' directly, so the assignment is reported like any other change.
    ''' </summary>
    Private _id As Integer
    
    Private _nev As String
    
    Private _telepules As String
    
    Private _cim As String
    
    Private _irsz As String
    
    ''' <summary>
    ''' Builds a detached entity with only the key set, since id is the only non-nullable scalar
    ''' here; for example Createfeladok(7) returns id 7 with nev, telepules, cim and irsz all
    ''' Nothing. The entity must still be added to a context to be saved.
    ''' </summary>
    Public Shared Function Createfeladok(id As Integer) As feladok
        Dim feladok As feladok = New feladok
        feladok.id = id
        Return feladok
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            ' Reporting the change before the assignment lets the state manager capture the old
            ' value; Entity Framework also rejects changes to a key property at this call once the
            ' entity is tracked with a permanent key.
            Me.ReportPropertyChanging("id")
            ' For a non-nullable Integer, SetValidValue returns the value unchanged, so 0 or
            ' negative ids pass through without any check here.
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property nev() As String
        Get
            Return Me._nev
        End Get
        Set
            Me.ReportPropertyChanging("nev")
            ' The second argument true marks the column nullable, so Nothing is stored as is; no
            ' length or content check happens at this point.
            Me._nev = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("nev")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property telepules() As String
        Get
            Return Me._telepules
        End Get
        Set
            Me.ReportPropertyChanging("telepules")
            ' Same nullable-string pattern as nev: Nothing and empty strings are both accepted and
            ' kept distinct.
            Me._telepules = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("telepules")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cim() As String
        Get
            Return Me._cim
        End Get
        Set
            Me.ReportPropertyChanging("cim")
            Me._cim = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cim")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property irsz() As String
        Get
            Return Me._irsz
        End Get
        Set
            Me.ReportPropertyChanging("irsz")
            ' Stored as text, so leading zeros survive and no numeric format is enforced.
            Me._irsz = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("irsz")
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_felado_feladojegyzekek", "feladojegyzekek"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property feladojegyzekek() As EntityCollection(Of feladojegyzekek)
        Get
            ' Returns the one EntityCollection the relationship manager keeps for this association
            ' and role, creating it on first access; whether it holds rows depends on what the
            ' context has loaded or what code has added.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of feladojegyzekek)("midabexModel.fk_felado_feladojegyzekek", "feladojegyzekek")
        End Get
        Set
            ' Assigning Nothing is ignored, so a deserializer that writes null cannot detach the
            ' collection. A non-null value is handed to InitializeRelatedCollection, which adopts
            ' a collection that has no owner yet, the case a deserializer produces when it
            ' rebuilds the graph.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of feladojegyzekek)("midabexModel.fk_felado_feladojegyzekek", "feladojegyzekek", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_megallapodasok_feladok", "megallapodasok"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property megallapodasok() As megallapodasok
        Get
            ' Reads the related entity through the reference end; the result is Nothing when no
            ' related entity is present in memory, even if one exists in the database.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of megallapodasok)("midabexModel.fk_megallapodasok_feladok", "megallapodasok").Value
        End Get
        Set
            ' Assigning an entity creates or replaces the link; assigning Nothing removes it. The
            ' relationship manager updates the opposite end, so the change shows on both sides.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of megallapodasok)("midabexModel.fk_megallapodasok_feladok", "megallapodasok").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property megallapodasokReference() As EntityReference(Of megallapodasok)
        Get
            ' Exposes the EntityReference itself, which callers need to call Load or to read the
            ' related EntityKey without materializing the related entity.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of megallapodasok)("midabexModel.fk_megallapodasok_feladok", "megallapodasok")
        End Get
        Set
            ' Same null guard as the collection setter; InitializeRelatedReference is meant for
            ' attaching a reference rebuilt by deserialization.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of megallapodasok)("midabexModel.fk_megallapodasok_feladok", "megallapodasok", value)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Entity for the midabexModel type irasvedett_adatok: scalar address and validity fields plus
''' three one-to-many navigation collections. It has no reference-valued navigation, so a single
''' instance only ever sits on the one side of its associations.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="irasvedett_adatok"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class irasvedett_adatok
    Inherits EntityObject
    
    Private _id As Integer
    
    Private _azonosito As String
    
    Private _nev As String
    
    Private _telepules As String
    
    Private _cim As String
    
    Private _irsz As String
    
    ''' <summary>
    ''' Nullable so that a row can lack a start date; the value is kept exactly as given, including
    ''' its Kind, with no conversion here.
    ''' </summary>
    Private _ervenyesseg_kezdete As Nullable(Of Date)
    
    Private _kulfadoalany As String
    
    ''' <summary>
    ''' Only the key is required; the date and all strings start as Nothing, and the three
    ''' collections start empty.
    ''' </summary>
    Public Shared Function Createirasvedett_adatok(id As Integer) As irasvedett_adatok
        Dim irasvedett_adatok As irasvedett_adatok = New irasvedett_adatok
        irasvedett_adatok.id = id
        Return irasvedett_adatok
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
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
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property azonosito() As String
        Get
            Return Me._azonosito
        End Get
        Set
            Me.ReportPropertyChanging("azonosito")
            Me._azonosito = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("azonosito")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property nev() As String
        Get
            Return Me._nev
        End Get
        Set
            Me.ReportPropertyChanging("nev")
            Me._nev = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("nev")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property telepules() As String
        Get
            Return Me._telepules
        End Get
        Set
            Me.ReportPropertyChanging("telepules")
            Me._telepules = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("telepules")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cim() As String
        Get
            Return Me._cim
        End Get
        Set
            Me.ReportPropertyChanging("cim")
            Me._cim = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cim")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property irsz() As String
        Get
            Return Me._irsz
        End Get
        Set
            Me.ReportPropertyChanging("irsz")
            Me._irsz = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("irsz")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ervenyesseg_kezdete() As Nullable(Of Date)
        Get
            Return Me._ervenyesseg_kezdete
        End Get
        Set
            Me.ReportPropertyChanging("ervenyesseg_kezdete")
            ' SetValidValue passes a nullable Date through unchanged, so assigning Nothing clears
            ' the date.
            Me._ervenyesseg_kezdete = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ervenyesseg_kezdete")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property kulfadoalany() As String
        Get
            Return Me._kulfadoalany
        End Get
        Set
            Me.ReportPropertyChanging("kulfadoalany")
            Me._kulfadoalany = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("kulfadoalany")
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_irasvedett_adat_ragszamok", "ragszamok"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ragszamok() As EntityCollection(Of ragszamok)
        Get
            ' Collection end of fk_irasvedett_adat_ragszamok; adding a ragszamok instance here
            ' links it to this entity through the shared relationship manager.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of ragszamok)("midabexModel.fk_irasvedett_adat_ragszamok", "ragszamok")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of ragszamok)("midabexModel.fk_irasvedett_adat_ragszamok", "ragszamok", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_irasvedett_adat_szamlaszamok", "szamlaszamok"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property szamlaszamok() As EntityCollection(Of szamlaszamok)
        Get
            ' Same pattern for fk_irasvedett_adat_szamlaszamok; the role name passed here must
            ' equal the navigation target in the attribute.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of szamlaszamok)("midabexModel.fk_irasvedett_adat_szamlaszamok", "szamlaszamok")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of szamlaszamok)("midabexModel.fk_irasvedett_adat_szamlaszamok", "szamlaszamok", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike feladok, which reaches megallapodasok through a single reference, this entity reaches
    ''' the same type through a different association, fk_irasvedett_megallapodas, as a collection;
    ''' the two links are independent.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_irasvedett_megallapodas", "megallapodasok"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property megallapodasok() As EntityCollection(Of megallapodasok)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of megallapodasok)("midabexModel.fk_irasvedett_megallapodas", "megallapodasok")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of megallapodasok)("midabexModel.fk_irasvedett_megallapodas", "megallapodasok", value)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Entity for the midabexModel type kodkatalogus: a key, a nullable integer and a name, with no
''' navigation properties at all.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="kodkatalogus"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class kodkatalogus
    Inherits EntityObject
    
    Private _id As Integer
    
    ''' <summary>
    ''' Plain nullable integer; because no navigation property is tied to it, no related entity is
    ''' checked or loaded when it changes.
    ''' </summary>
    Private _id_kategoria As Nullable(Of Integer)
    
    Private _nev As String
    
    Public Shared Function Createkodkatalogus(id As Integer) As kodkatalogus
        Dim kodkatalogus As kodkatalogus = New kodkatalogus
        kodkatalogus.id = id
        Return kodkatalogus
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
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
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property id_kategoria() As Nullable(Of Integer)
        Get
            Return Me._id_kategoria
        End Get
        Set
            Me.ReportPropertyChanging("id_kategoria")
            ' Assigning Nothing is allowed and stored as an absent value.
            Me._id_kategoria = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id_kategoria")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property nev() As String
        Get
            Return Me._nev
        End Get
        Set
            Me.ReportPropertyChanging("nev")
            Me._nev = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("nev")
        End Set
    End Property
End Class

''' <summary>
''' Entity for the midabexModel type kuldemenyek: recipient details, weight and charge figures and
''' print markers as scalars, plus two reference navigations, one to feladojegyzekek and one to
''' ragszamok.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="midabexModel", Name:="kuldemenyek"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class kuldemenyek
    Inherits EntityObject
    
    Private _id As Integer
    Private _cimzett_nev As String
    
    Private _cimzett_cim As String
    
    Private _cimzett_irsz As String
    
    ''' <summary>
    ''' The three Double values are stored independently; no code in this class derives dij_osszesen
    ''' from suly or sulydij, so callers must keep them consistent.
    ''' </summary>
    Private _suly As Nullable(Of Double)
    
    Private _sulydij As Nullable(Of Double)
    
    Private _dij_osszesen As Nullable(Of Double)
    
    Private _szolgaltatasok As String
    
    ''' <summary>
    ''' Integer amounts, unlike the Double charge fields above, so fractional parts cannot be held
    ''' in these two.
    ''' </summary>
    Private _eny_osszeg As Nullable(Of Integer)
    
    Private _uv_osszeg As Nullable(Of Integer)
    
    Private _ugyfeladat1 As String
    
    Private _ugyfeladat2 As String
    
    Private _megjegyzes As String
    
    ''' <summary>
    ''' A scalar value stored next to the ragszamok navigation property; this class does not itself
    ''' copy values between the two.
    ''' </summary>
    Private _ragszam As Nullable(Of Integer)
    
    Private _cimirat_nyomtatva As String
    
    Private _cimzett_email As String
    
    Private _cimzett_telefon As String
    
    Private _partnerkod As String
    
    Private _tipus As String
    
    Private _id_vezer As Nullable(Of Integer)
    
    Private _cimzett_telepules_1 As String
    
    ''' <summary>
    ''' Starts as a single space rather than Nothing because the property is non-nullable; the
    ''' initializer bypasses SetValidValue and change reporting, so a new entity already holds a
    ''' value that passes validation.
    ''' </summary>
    Private _tertiveveny_nyomtatva As String = " "
    
    ''' <summary>
    ''' Sets only id; tertiveveny_nyomtatva relies on its field initializer. For example
    ''' Createkuldemenyek(5) yields id 5, tertiveveny_nyomtatva " ", and every other scalar Nothing.
    ''' </summary>
    Public Shared Function Createkuldemenyek(id As Integer) As kuldemenyek
        Dim kuldemenyek As kuldemenyek = New kuldemenyek
        kuldemenyek.id = id
        Return kuldemenyek
    End Function
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set
            Me.ReportPropertyChanging("id")
            ' Same key rules as the other entities: the value is stored unchanged, and Entity
            ' Framework rejects the change once the entity is tracked with a permanent key.
            Me._id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cimzett_nev() As String
        Get
            Return Me._cimzett_nev
        End Get
        Set
            Me.ReportPropertyChanging("cimzett_nev")
            Me._cimzett_nev = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cimzett_nev")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cimzett_cim() As String
        Get
            Return Me._cimzett_cim
        End Get
        Set
            Me.ReportPropertyChanging("cimzett_cim")
            Me._cimzett_cim = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cimzett_cim")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cimzett_irsz() As String
        Get
            Return Me._cimzett_irsz
        End Get
        Set
            Me.ReportPropertyChanging("cimzett_irsz")
            Me._cimzett_irsz = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cimzett_irsz")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property suly() As Nullable(Of Double)
        Get
            Return Me._suly
        End Get
        Set
            Me.ReportPropertyChanging("suly")
            ' Nullable Double; Nothing means no weight was given, which differs from 0.
            Me._suly = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("suly")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property sulydij() As Nullable(Of Double)
        Get
            Return Me._sulydij
        End Get
        Set
            Me.ReportPropertyChanging("sulydij")
            Me._sulydij = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("sulydij")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property dij_osszesen() As Nullable(Of Double)
        Get
            Return Me._dij_osszesen
        End Get
        Set
            Me.ReportPropertyChanging("dij_osszesen")
            Me._dij_osszesen = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("dij_osszesen")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property szolgaltatasok() As String
        Get
            Return Me._szolgaltatasok
        End Get
        Set
            Me.ReportPropertyChanging("szolgaltatasok")
            Me._szolgaltatasok = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("szolgaltatasok")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property eny_osszeg() As Nullable(Of Integer)
        Get
            Return Me._eny_osszeg
        End Get
        Set
            Me.ReportPropertyChanging("eny_osszeg")
            Me._eny_osszeg = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("eny_osszeg")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property uv_osszeg() As Nullable(Of Integer)
        Get
            Return Me._uv_osszeg
        End Get
        Set
            Me.ReportPropertyChanging("uv_osszeg")
            Me._uv_osszeg = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("uv_osszeg")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ugyfeladat1() As String
        Get
            Return Me._ugyfeladat1
        End Get
        Set
            Me.ReportPropertyChanging("ugyfeladat1")
            ' Free-text field; Nothing and empty string are both accepted and stored as given.
            Me._ugyfeladat1 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ugyfeladat1")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ugyfeladat2() As String
        Get
            Return Me._ugyfeladat2
        End Get
        Set
            Me.ReportPropertyChanging("ugyfeladat2")
            Me._ugyfeladat2 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ugyfeladat2")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property megjegyzes() As String
        Get
            Return Me._megjegyzes
        End Get
        Set
            Me.ReportPropertyChanging("megjegyzes")
            Me._megjegyzes = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("megjegyzes")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ragszam() As Nullable(Of Integer)
        Get
            Return Me._ragszam
        End Get
        Set
            Me.ReportPropertyChanging("ragszam")
            ' SetValidValue passes a nullable Integer through unchanged, so Nothing clears the
            ' value.
            Me._ragszam = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ragszam")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cimirat_nyomtatva() As String
        Get
            Return Me._cimirat_nyomtatva
        End Get
        Set
            Me.ReportPropertyChanging("cimirat_nyomtatva")
            ' Stored as a string, not a Boolean; any text, including Nothing, is accepted here.
            Me._cimirat_nyomtatva = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cimirat_nyomtatva")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cimzett_email() As String
        Get
            Return Me._cimzett_email
        End Get
        Set
            Me.ReportPropertyChanging("cimzett_email")
            Me._cimzett_email = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cimzett_email")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cimzett_telefon() As String
        Get
            Return Me._cimzett_telefon
        End Get
        Set
            Me.ReportPropertyChanging("cimzett_telefon")
            Me._cimzett_telefon = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cimzett_telefon")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property partnerkod() As String
        Get
            Return Me._partnerkod
        End Get
        Set
            Me.ReportPropertyChanging("partnerkod")
            Me._partnerkod = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("partnerkod")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tipus() As String
        Get
            Return Me._tipus
        End Get
        Set
            Me.ReportPropertyChanging("tipus")
            Me._tipus = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("tipus")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property id_vezer() As Nullable(Of Integer)
        Get
            Return Me._id_vezer
        End Get
        Set
            Me.ReportPropertyChanging("id_vezer")
            ' Nullable integer with no navigation property attached, so this class performs no
            ' lookup for it.
            Me._id_vezer = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("id_vezer")
        End Set
    End Property
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property cimzett_telepules_1() As String
        Get
            Return Me._cimzett_telepules_1
        End Get
        Set
            Me.ReportPropertyChanging("cimzett_telepules_1")
            Me._cimzett_telepules_1 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cimzett_telepules_1")
        End Set
    End Property
    
    ''' <summary>
    ''' IsNullable false in the attribute matches the false passed to SetValidValue below; the model
    ''' and the property agree that this column may not be null.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property tertiveveny_nyomtatva() As String
        Get
            Return Me._tertiveveny_nyomtatva
        End Get
        Set
            Me.ReportPropertyChanging("tertiveveny_nyomtatva")
            ' With false, SetValidValue throws a ConstraintException for Nothing;
            ' ReportPropertyChanging has already run at that point, but the field keeps its
            ' previous value. Empty strings are accepted.
            Me._tertiveveny_nyomtatva = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("tertiveveny_nyomtatva")
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_feladojegyzek_kuldemenyek", "feladojegyzekek"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property feladojegyzekek() As feladojegyzekek
        Get
            ' Returns the related feladojegyzekek through the reference end, or Nothing if none is
            ' present in memory.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladojegyzekek)("midabexModel.fk_feladojegyzek_kuldemenyek", "feladojegyzekek").Value
        End Get
        Set
            ' Assigning an entity moves this instance into that feladojegyzekek's collection end;
            ' assigning Nothing detaches it.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladojegyzekek)("midabexModel.fk_feladojegyzek_kuldemenyek", "feladojegyzekek").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property feladojegyzekekReference() As EntityReference(Of feladojegyzekek)
        Get
            ' Use this reference to call Load or to read the related EntityKey when only the key
            ' is known.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of feladojegyzekek)("midabexModel.fk_feladojegyzek_kuldemenyek", "feladojegyzekek")
        End Get
        Set
            ' Nothing is ignored so a deserializer cannot clear the reference; a non-null value is
            ' adopted through InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of feladojegyzekek)("midabexModel.fk_feladojegyzek_kuldemenyek", "feladojegyzekek", value)
            End If
        End Set
    End Property
    
    <EdmRelationshipNavigationPropertyAttribute("midabexModel", "fk_ragszamok_kuldemenyek", "ragszamok"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ragszamok() As ragszamok
        Get
            ' Reference end of fk_ragszamok_kuldemenyek; the result is Nothing when no related
            ' ragszamok is present in memory.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ragszamok)("midabexModel.fk_ragszamok_kuldemenyek", "ragszamok").Value
        End Get
        Set
            ' Assigning replaces the link and the relationship manager updates the opposite end;
            ' Nothing removes the link.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ragszamok)("midabexModel.fk_ragszamok_kuldemenyek", "ragszamok").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property ragszamokReference() As EntityReference(Of ragszamok)
        Get
            ' Exposes the EntityReference for explicit loading or key inspection; it is hidden
            ' from designers by the Browsable attribute above.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of ragszamok)("midabexModel.fk_ragszamok_kuldemenyek", "ragszamok")
        End Get
        Set
            ' Same guard as the other reference setters: a null value leaves the existing
            ' reference untouched.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of ragszamok)("midabexModel.fk_ragszamok_kuldemenyek", "ragszamok", value)
            End If
        End Set
    End Property
End Class
