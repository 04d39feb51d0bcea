Imports System.Data.Metadata.Edm
Imports System.Data.Objects.DataClasses

' The entity classes are mapped through attributes: the assembly names itself as an EDM schema and lists the
' associations (Midabex_Model.csdl) that the navigation properties use.
<Assembly: EdmSchemaAttribute()>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_felado_feladojegyzekek", "feladok", RelationshipMultiplicity.ZeroOrOne, GetType(feladok), "feladojegyzekek", RelationshipMultiplicity.Many, GetType(feladojegyzekek))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_megallapodasok_feladok", "megallapodasok", RelationshipMultiplicity.ZeroOrOne, GetType(megallapodasok), "feladok", RelationshipMultiplicity.Many, GetType(feladok))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_megallapodasok_feladojegyzekek", "megallapodasok", RelationshipMultiplicity.ZeroOrOne, GetType(megallapodasok), "feladojegyzekek", RelationshipMultiplicity.Many, GetType(feladojegyzekek))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_szamlaszam_feladojegyzekek", "szamlaszamok", RelationshipMultiplicity.ZeroOrOne, GetType(szamlaszamok), "feladojegyzekek", RelationshipMultiplicity.Many, GetType(feladojegyzekek))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_feladojegyzek_kuldemenyek", "feladojegyzekek", RelationshipMultiplicity.ZeroOrOne, GetType(feladojegyzekek), "kuldemenyek", RelationshipMultiplicity.Many, GetType(kuldemenyek))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_ragszamok_kuldemenyek", "ragszamok", RelationshipMultiplicity.ZeroOrOne, GetType(ragszamok), "kuldemenyek", RelationshipMultiplicity.Many, GetType(kuldemenyek))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_feladojegyzek_bizonylatok", "feladojegyzekek", RelationshipMultiplicity.ZeroOrOne, GetType(feladojegyzekek), "bizonylatok", RelationshipMultiplicity.Many, GetType(bizonylatok))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_szamlaszamok_bizonylatok", "szamlaszamok", RelationshipMultiplicity.ZeroOrOne, GetType(szamlaszamok), "bizonylatok", RelationshipMultiplicity.Many, GetType(bizonylatok))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_irasvedett_adat_ragszamok", "irasvedett_adatok", RelationshipMultiplicity.ZeroOrOne, GetType(irasvedett_adatok), "ragszamok", RelationshipMultiplicity.Many, GetType(ragszamok))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_irasvedett_adat_szamlaszamok", "irasvedett_adatok", RelationshipMultiplicity.ZeroOrOne, GetType(irasvedett_adatok), "szamlaszamok", RelationshipMultiplicity.Many, GetType(szamlaszamok))>
<Assembly: EdmRelationshipAttribute("midabexModel", "fk_irasvedett_megallapodas", "irasvedett_adatok", RelationshipMultiplicity.ZeroOrOne, GetType(irasvedett_adatok), "megallapodasok", RelationshipMultiplicity.Many, GetType(megallapodasok))>
