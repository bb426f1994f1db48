' The associations of the ZALVIRIO model, which the navigation properties of the entity classes
' name; EF reads them from these attributes when it loads the entity types.
Imports System.Data.Metadata.Edm
Imports System.Data.Objects.DataClasses

<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "ACTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "ACTOT", RelationshipMultiplicity.Many, GetType(ACTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "DEPT_DTOT", "DEPT", RelationshipMultiplicity.One, GetType(DEPT), "DTOT", RelationshipMultiplicity.Many, GetType(DTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "DEPT_PLU", "DEPT", RelationshipMultiplicity.One, GetType(DEPT), "PLU", RelationshipMultiplicity.Many, GetType(PLU), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "DTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "DTOT", RelationshipMultiplicity.Many, GetType(DTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_BLOB_SCALE", "SCALE", RelationshipMultiplicity.One, GetType(SCALE), "IMDB_RECORDS", RelationshipMultiplicity.Many, GetType(IMDB_RECORDS), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_CNTOT_NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "CNTOT", RelationshipMultiplicity.Many, GetType(CNTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_MMI_MMG", "IMDB_MMG", RelationshipMultiplicity.One, GetType(IMDB_MMG), "IMDB_MMI", RelationshipMultiplicity.Many, GetType(IMDB_MMI), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_MMQL_MM", "IMDB_MM", RelationshipMultiplicity.One, GetType(IMDB_MM), "IMDB_MMQL", RelationshipMultiplicity.Many, GetType(IMDB_MMQL), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_MMQL_MMG", "IMDB_MMG", RelationshipMultiplicity.One, GetType(IMDB_MMG), "IMDB_MMQL", RelationshipMultiplicity.Many, GetType(IMDB_MMQL), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_NETWORK_STORE", "STORE", RelationshipMultiplicity.ZeroOrOne, GetType(STORE), "NETWORK", RelationshipMultiplicity.Many, GetType(NETWORK), False)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_OFTOT_MM", "MM", RelationshipMultiplicity.ZeroOrOne, GetType(MM), "OFTOT", RelationshipMultiplicity.Many, GetType(OFTOT), False)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_OFTOT_NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "OFTOT", RelationshipMultiplicity.Many, GetType(OFTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_SCTOT_PAYMENT_TYPE_SALES", "PAYMENT_TYPE_SALES", RelationshipMultiplicity.ZeroOrOne, GetType(PAYMENT_TYPE_SALES), "SCTOT", RelationshipMultiplicity.Many, GetType(SCTOT), False)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_SECURED_FUNCTIONS_IN_ROLE_ROLE", "ROLE", RelationshipMultiplicity.One, GetType(ROLE), "SECURED_FUNCTIONS_IN_ROLE", RelationshipMultiplicity.Many, GetType(SECURED_FUNCTIONS_IN_ROLE), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_VTOT_NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "VTOT", RelationshipMultiplicity.Many, GetType(VTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "FK_VTOT_PVCHR", "PVCHR", RelationshipMultiplicity.One, GetType(PVCHR), "VTOT", RelationshipMultiplicity.Many, GetType(VTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "GTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "GTOT", RelationshipMultiplicity.Many, GetType(GTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "HTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "HTOT", RelationshipMultiplicity.Many, GetType(HTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "LGTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "LGTOT", RelationshipMultiplicity.Many, GetType(LGTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "MCTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "MCTOT", RelationshipMultiplicity.Many, GetType(MCTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "MCTOT__NETWORK1", "PAYMENT_TYPE_SALES", RelationshipMultiplicity.ZeroOrOne, GetType(PAYMENT_TYPE_SALES), "MCTOT", RelationshipMultiplicity.Many, GetType(MCTOT), False)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "OPR_OTOT", "OPR", RelationshipMultiplicity.One, GetType(OPR), "OTOT", RelationshipMultiplicity.Many, GetType(OTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "OPR_OTOT1", "PAYMENT_TYPE_SALES", RelationshipMultiplicity.ZeroOrOne, GetType(PAYMENT_TYPE_SALES), "OTOT", RelationshipMultiplicity.Many, GetType(OTOT), False)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "OPR_OTOTSALES", "OPR", RelationshipMultiplicity.One, GetType(OPR), "OTOTSALE", RelationshipMultiplicity.Many, GetType(OTOTSALE), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "OPR_OTOTSALES1", "PAYMENT_TYPE_SALES", RelationshipMultiplicity.ZeroOrOne, GetType(PAYMENT_TYPE_SALES), "OTOTSALE", RelationshipMultiplicity.Many, GetType(OTOTSALE), False)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "OTOTSALES__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "OTOTSALE", RelationshipMultiplicity.Many, GetType(OTOTSALE), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "OTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "OTOT", RelationshipMultiplicity.Many, GetType(OTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "PLUGRP_LGTOT", "PLUGRP", RelationshipMultiplicity.One, GetType(PLUGRP), "LGTOT", RelationshipMultiplicity.Many, GetType(LGTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "PLUTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "PLUTOT", RelationshipMultiplicity.Many, GetType(PLUTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "PLU_PLUTOT", "PLU", RelationshipMultiplicity.One, GetType(PLU), "PLUTOT", RelationshipMultiplicity.Many, GetType(PLUTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "PLU_PTOT", "PLU", RelationshipMultiplicity.One, GetType(PLU), "PTOT", RelationshipMultiplicity.Many, GetType(PTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "PRTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "PRTOT", RelationshipMultiplicity.Many, GetType(PRTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "PRTOT__NETWORK1", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "PRTOT", RelationshipMultiplicity.Many, GetType(PRTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "PTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "PTOT", RelationshipMultiplicity.Many, GetType(PTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "PTOT__NETWORK1", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "PTOT", RelationshipMultiplicity.Many, GetType(PTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "SCALE__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "SCALE", RelationshipMultiplicity.Many, GetType(SCALE), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "SCALE__NETWORK1", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "SCALE", RelationshipMultiplicity.Many, GetType(SCALE), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "SCTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "SCTOT", RelationshipMultiplicity.Many, GetType(SCTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "TAXTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "TAXTOT", RelationshipMultiplicity.Many, GetType(TAXTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "TAXTOT__NETWORK1", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "TAXTOT", RelationshipMultiplicity.Many, GetType(TAXTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "TAX_TAXTOT", "TAX", RelationshipMultiplicity.One, GetType(TAX), "TAXTOT", RelationshipMultiplicity.Many, GetType(TAXTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "TRCTOT__NETWORK", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "TRCTOT", RelationshipMultiplicity.Many, GetType(TRCTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "TRCTOT__NETWORK1", "NETWORK", RelationshipMultiplicity.One, GetType(NETWORK), "TRCTOT", RelationshipMultiplicity.Many, GetType(TRCTOT), True)>
<Assembly: EdmRelationshipAttribute("ZALVIRIOModel", "USER_IN_ROLE", "ROLE", RelationshipMultiplicity.Many, GetType(ROLE), "USER", RelationshipMultiplicity.Many, GetType(USER), False)>
