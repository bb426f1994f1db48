// The EF4 model attributes of the MXBComms entities (JOB, BATCH, INSTRUCTION), as the designer
// generates them beside the model; EF4 loads the entity types from them.
[assembly: System.Data.Objects.DataClasses.EdmSchemaAttribute()]
[assembly: System.Data.Objects.DataClasses.EdmRelationshipAttribute("MXBCommsModel", "FK_BATCH_JOB", "JOB", System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, typeof(JobManager.DB.JOB), "BATCH", System.Data.Metadata.Edm.RelationshipMultiplicity.Many, typeof(JobManager.DB.BATCH), false)]
[assembly: System.Data.Objects.DataClasses.EdmRelationshipAttribute("MXBCommsModel", "FK_INSTRUCTION_BATCH", "BATCH", System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, typeof(JobManager.DB.BATCH), "INSTRUCTION", System.Data.Metadata.Edm.RelationshipMultiplicity.Many, typeof(JobManager.DB.INSTRUCTION), false)]
