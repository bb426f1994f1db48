/*
 * Exposes a Java DatabaseMetaData object to C# code by forwarding each interface method across JNI
 * to the Java object this instance wraps. The static constructor resolves the Java interface class
 * and then one method ID per wrapped method. C# runs that constructor before any instance is built
 * or any static member is read, so every forwarding method can use its ID without checking it
 * first. Each method passes this instance as the receiver and picks CallBoolean, CallInt or
 * CallObject to match the Java return type. Object results are wrapped in a new C# wrapper such as
 * java.lang.String, ConnectionJNIImpl or ResultSetJNIImpl. The public static int and short fields
 * copy the interface's numeric codes, and instances hold no fields of their own beyond what the
 * base class keeps for the Java reference.
 */
namespace java.sql
{
	using System;

	// wrappers for: java.sql.DatabaseMetaData
	public sealed class DatabaseMetaDataJNIImpl : global::java.lang.Object, DatabaseMetaData, Wrapper
	{
		/// <summary>
		/// Resolved once in the static constructor and shared by every instance. It is declared
		/// with new so it hides the base class's class handle, and each wrapper type keeps its own.
		/// </summary>
		new private static readonly Caffeine.Jni.JClass clazz;
		/// <summary>
		/// Exposes the Java interface class this wrapper binds to. It hides the base property on
		/// purpose, so a lookup through this type gets the DatabaseMetaData class rather than the
		/// base one.
		/// </summary>
		new public static Caffeine.Jni.JClass JClass
		{
			// Reading this property is itself a static member access, so the static constructor
			// has already assigned clazz by the time the getter runs.
			get
			{
				return clazz;
			}
		}
		/// <summary>
		/// The constants below repeat the numeric values of the matching Java interface fields.
		/// They are not read from Java, so any drift from the driver's values would go unnoticed.
		/// </summary>
		public readonly static int procedureResultUnknown = 0;
		/// <summary>
		/// Together with procedureResultUnknown above, these three values (0, 1, 2) are the codes a
		/// getProcedures row uses to say whether a procedure returns a result.
		/// </summary>
		public readonly static int procedureNoResult = 1;
		public readonly static int procedureReturnsResult = 2;
		/// <summary>
		/// procedureColumnUnknown through procedureColumnResult classify each row returned by
		/// getProcedureColumns, with In at 1 and InOut at 2 following Unknown at 0.
		/// </summary>
		public readonly static int procedureColumnUnknown = 0;
		public readonly static int procedureColumnIn = 1;
		public readonly static int procedureColumnInOut = 2;
		/// <summary>
		/// These codes are not in declaration order: Out is 4, Return is 5 and Result is 3. Compare
		/// values by name, never by position in this list.
		/// </summary>
		public readonly static int procedureColumnOut = 4;
		public readonly static int procedureColumnReturn = 5;
		public readonly static int procedureColumnResult = 3;
		/// <summary>
		/// The procedure nullability codes use 0, 1 and 2, the same values as the column, type and
		/// function nullability groups, so a comparison made against the wrong group still matches
		/// numerically and gives no error.
		/// </summary>
		public readonly static int procedureNoNulls = 0;
		public readonly static int procedureNullable = 1;
		public readonly static int procedureNullableUnknown = 2;
		/// <summary>
		/// Nullability codes for getColumns rows: 0 means nulls are not allowed, 1 means they are
		/// allowed, and 2 means the driver cannot tell.
		/// </summary>
		public readonly static int columnNoNulls = 0;
		public readonly static int columnNullable = 1;
		public readonly static int columnNullableUnknown = 2;
		/// <summary>
		/// Scope codes for getBestRowIdentifier, the int passed as its fourth argument. They share
		/// the values 0 to 2 with the bestRowUnknown group below, but they describe a different
		/// column.
		/// </summary>
		public readonly static int bestRowTemporary = 0;
		/// <summary>
		/// The scope grows with the number: temporary at 0, transaction at 1 and session at 2, so a
		/// larger code means the row identifier stays valid for longer.
		/// </summary>
		public readonly static int bestRowTransaction = 1;
		public readonly static int bestRowSession = 2;
		/// <summary>
		/// Holds the same 0 as bestRowTemporary. The two groups describe different result columns,
		/// so a value means nothing without knowing which column it came from.
		/// </summary>
		public readonly static int bestRowUnknown = 0;
		/// <summary>
		/// bestRowNotPseudo (1) and bestRowPseudo (2) tell whether an identifying column is a real
		/// column or a pseudo column. bestRowUnknown covers drivers that cannot say.
		/// </summary>
		public readonly static int bestRowNotPseudo = 1;
		public readonly static int bestRowPseudo = 2;
		/// <summary>
		/// The versionColumn group repeats the 0, 1, 2 layout of the bestRow pseudo-column group
		/// but applies to rows from getVersionColumns.
		/// </summary>
		public readonly static int versionColumnUnknown = 0;
		public readonly static int versionColumnNotPseudo = 1;
		public readonly static int versionColumnPseudo = 2;
		/// <summary>
		/// The foreign-key rule codes (0 to 4) and the deferrability codes (5 to 7) share one
		/// numeric range without overlapping, so a single int can be checked against either group.
		/// </summary>
		public readonly static int importedKeyCascade = 0;
		/// <summary>
		/// importedKeyRestrict (1) and importedKeyNoAction (3) are distinct codes, so a test for a
		/// rule that blocks a change has to check both values.
		/// </summary>
		public readonly static int importedKeyRestrict = 1;
		public readonly static int importedKeySetNull = 2;
		public readonly static int importedKeyNoAction = 3;
		public readonly static int importedKeySetDefault = 4;
		/// <summary>
		/// From here the group switches to deferrability codes, which describe when a foreign key
		/// constraint is checked rather than what happens on update or delete.
		/// </summary>
		public readonly static int importedKeyInitiallyDeferred = 5;
		public readonly static int importedKeyInitiallyImmediate = 6;
		public readonly static int importedKeyNotDeferrable = 7;
		/// <summary>
		/// Nullability codes for getTypeInfo rows, again 0, 1 and 2 for no nulls, nullable and
		/// unknown.
		/// </summary>
		public readonly static int typeNoNulls = 0;
		public readonly static int typeNullable = 1;
		public readonly static int typeNullableUnknown = 2;
		/// <summary>
		/// typePredNone, typePredChar, typePredBasic and typeSearchable form one group of four
		/// codes, 0 to 3, for the searchable column of getTypeInfo rows. typeSearchable belongs to
		/// this group even though its prefix differs.
		/// </summary>
		public readonly static int typePredNone = 0;
		public readonly static int typePredChar = 1;
		public readonly static int typePredBasic = 2;
		public readonly static int typeSearchable = 3;
		/// <summary>
		/// Declared as short, unlike most of the other codes. Comparisons against an int column
		/// value still work through widening.
		/// </summary>
		public readonly static short tableIndexStatistic = 0;
		/// <summary>
		/// The index type codes run from 0 to 3. tableIndexStatistic at 0 marks a statistics row
		/// from getIndexInfo rather than an index, so a loop over real indexes has to filter it
		/// out.
		/// </summary>
		public readonly static short tableIndexClustered = 1;
		public readonly static short tableIndexHashed = 2;
		public readonly static short tableIndexOther = 3;
		/// <summary>
		/// Also short, matching the attribute nullability codes.
		/// </summary>
		public readonly static short attributeNoNulls = 0;
		/// <summary>
		/// These short codes mark attribute nullability in getAttributes rows and give 0, 1 and 2
		/// the same meanings as the int nullability groups.
		/// </summary>
		public readonly static short attributeNullable = 1;
		public readonly static short attributeNullableUnknown = 2;
		/// <summary>
		/// sqlStateSQL and sqlStateSQL99 both hold 2, so a getSQLStateType result of 2 cannot tell
		/// them apart.
		/// </summary>
		public readonly static int sqlStateXOpen = 1;
		public readonly static int sqlStateSQL = 2;
		public readonly static int sqlStateSQL99 = 2;
		/// <summary>
		/// The function codes do not line up with the procedure codes: functionColumnOut is 3 while
		/// procedureColumnOut is 4, and functionReturn is 4 while procedureColumnReturn is 5. Do
		/// not reuse one group's values for the other.
		/// </summary>
		public readonly static int functionColumnUnknown = 0;
		/// <summary>
		/// The function column codes run from 0 to 5 in declaration order, unlike the procedure
		/// column codes. functionColumnResult is 5 here, while procedureColumnResult is 3.
		/// </summary>
		public readonly static int functionColumnIn = 1;
		public readonly static int functionColumnInOut = 2;
		public readonly static int functionColumnOut = 3;
		public readonly static int functionReturn = 4;
		public readonly static int functionColumnResult = 5;
		/// <summary>
		/// Function column nullability uses the same 0, 1, 2 layout as the other nullability
		/// groups.
		/// </summary>
		public readonly static int functionNoNulls = 0;
		public readonly static int functionNullable = 1;
		public readonly static int functionNullableUnknown = 2;
		/// <summary>
		/// Matches procedureResultUnknown, procedureNoResult and procedureReturnsResult in value
		/// (0, 1, 2), but these codes belong to function rows.
		/// </summary>
		public readonly static int functionResultUnknown = 0;
		/// <summary>
		/// functionNoTable (1) and functionReturnsTable (2) complete the function kind codes that
		/// functionResultUnknown begins.
		/// </summary>
		public readonly static int functionNoTable = 1;
		public readonly static int functionReturnsTable = 2;
		/// <summary>
		/// One cached method ID per wrapped Java method. The numeric suffix only keeps overloads
		/// such as getSchemas and supportsConvert separate, and it must match the assignment in the
		/// static constructor.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getURL_mid0;
		/// <summary>
		/// Paired with the ConnectionJNIImpl wrapping in getConnection. Its descriptor returns the
		/// Connection interface, not a driver class.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getConnection_mid1;
		private static readonly Caffeine.Jni.JMethod isReadOnly_mid2;
		private static readonly Caffeine.Jni.JMethod getAttributes_mid3;
		private static readonly Caffeine.Jni.JMethod getTypeInfo_mid4;
		private static readonly Caffeine.Jni.JMethod getColumns_mid5;
		private static readonly Caffeine.Jni.JMethod getTables_mid6;
		private static readonly Caffeine.Jni.JMethod getDriverName_mid7;
		private static readonly Caffeine.Jni.JMethod locatorsUpdateCopy_mid8;
		private static readonly Caffeine.Jni.JMethod getResultSetHoldability_mid9;
		/// <summary>
		/// This ID and many of those below belong to no-argument boolean checks, which their
		/// methods read through CallBoolean.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod allProceduresAreCallable_mid10;
		private static readonly Caffeine.Jni.JMethod allTablesAreSelectable_mid11;
		private static readonly Caffeine.Jni.JMethod autoCommitFailureClosesAllResultSets_mid12;
		private static readonly Caffeine.Jni.JMethod dataDefinitionCausesTransactionCommit_mid13;
		private static readonly Caffeine.Jni.JMethod dataDefinitionIgnoredInTransactions_mid14;
		/// <summary>
		/// Like the visibility and detection IDs further down, this one is looked up with a single
		/// int parameter, so its call site has to supply that int.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod deletesAreDetected_mid15;
		private static readonly Caffeine.Jni.JMethod doesMaxRowSizeIncludeBlobs_mid16;
		private static readonly Caffeine.Jni.JMethod generatedKeyAlwaysReturned_mid17;
		/// <summary>
		/// Two IDs here bind Java methods that mix strings with primitive parameters: this one and
		/// getIndexInfo_mid39. They are the only calls that box ints or bools into the argument
		/// list.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getBestRowIdentifier_mid18;
		private static readonly Caffeine.Jni.JMethod getCatalogSeparator_mid19;
		private static readonly Caffeine.Jni.JMethod getCatalogTerm_mid20;
		private static readonly Caffeine.Jni.JMethod getCatalogs_mid21;
		private static readonly Caffeine.Jni.JMethod getClientInfoProperties_mid22;
		private static readonly Caffeine.Jni.JMethod getColumnPrivileges_mid23;
		private static readonly Caffeine.Jni.JMethod getCrossReference_mid24;
		private static readonly Caffeine.Jni.JMethod getDatabaseMajorVersion_mid25;
		private static readonly Caffeine.Jni.JMethod getDatabaseMinorVersion_mid26;
		private static readonly Caffeine.Jni.JMethod getDatabaseProductName_mid27;
		private static readonly Caffeine.Jni.JMethod getDatabaseProductVersion_mid28;
		private static readonly Caffeine.Jni.JMethod getDefaultTransactionIsolation_mid29;
		private static readonly Caffeine.Jni.JMethod getDriverMajorVersion_mid30;
		private static readonly Caffeine.Jni.JMethod getDriverMinorVersion_mid31;
		private static readonly Caffeine.Jni.JMethod getDriverVersion_mid32;
		private static readonly Caffeine.Jni.JMethod getExportedKeys_mid33;
		private static readonly Caffeine.Jni.JMethod getExtraNameCharacters_mid34;
		private static readonly Caffeine.Jni.JMethod getFunctionColumns_mid35;
		private static readonly Caffeine.Jni.JMethod getFunctions_mid36;
		private static readonly Caffeine.Jni.JMethod getIdentifierQuoteString_mid37;
		private static readonly Caffeine.Jni.JMethod getImportedKeys_mid38;
		private static readonly Caffeine.Jni.JMethod getIndexInfo_mid39;
		private static readonly Caffeine.Jni.JMethod getJDBCMajorVersion_mid40;
		private static readonly Caffeine.Jni.JMethod getJDBCMinorVersion_mid41;
		/// <summary>
		/// The getMax IDs from here through getMaxUserNameLength_mid61 all bind methods that take
		/// no arguments and return int.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod getMaxBinaryLiteralLength_mid42;
		private static readonly Caffeine.Jni.JMethod getMaxCatalogNameLength_mid43;
		private static readonly Caffeine.Jni.JMethod getMaxCharLiteralLength_mid44;
		private static readonly Caffeine.Jni.JMethod getMaxColumnNameLength_mid45;
		private static readonly Caffeine.Jni.JMethod getMaxColumnsInGroupBy_mid46;
		private static readonly Caffeine.Jni.JMethod getMaxColumnsInIndex_mid47;
		private static readonly Caffeine.Jni.JMethod getMaxColumnsInOrderBy_mid48;
		private static readonly Caffeine.Jni.JMethod getMaxColumnsInSelect_mid49;
		private static readonly Caffeine.Jni.JMethod getMaxColumnsInTable_mid50;
		private static readonly Caffeine.Jni.JMethod getMaxConnections_mid51;
		private static readonly Caffeine.Jni.JMethod getMaxCursorNameLength_mid52;
		private static readonly Caffeine.Jni.JMethod getMaxIndexLength_mid53;
		private static readonly Caffeine.Jni.JMethod getMaxProcedureNameLength_mid54;
		private static readonly Caffeine.Jni.JMethod getMaxRowSize_mid55;
		private static readonly Caffeine.Jni.JMethod getMaxSchemaNameLength_mid56;
		private static readonly Caffeine.Jni.JMethod getMaxStatementLength_mid57;
		private static readonly Caffeine.Jni.JMethod getMaxStatements_mid58;
		private static readonly Caffeine.Jni.JMethod getMaxTableNameLength_mid59;
		private static readonly Caffeine.Jni.JMethod getMaxTablesInSelect_mid60;
		private static readonly Caffeine.Jni.JMethod getMaxUserNameLength_mid61;
		private static readonly Caffeine.Jni.JMethod getNumericFunctions_mid62;
		private static readonly Caffeine.Jni.JMethod getPrimaryKeys_mid63;
		private static readonly Caffeine.Jni.JMethod getProcedureColumns_mid64;
		private static readonly Caffeine.Jni.JMethod getProcedureTerm_mid65;
		private static readonly Caffeine.Jni.JMethod getProcedures_mid66;
		private static readonly Caffeine.Jni.JMethod getPseudoColumns_mid67;
		private static readonly Caffeine.Jni.JMethod getRowIdLifetime_mid68;
		private static readonly Caffeine.Jni.JMethod getSQLKeywords_mid69;
		private static readonly Caffeine.Jni.JMethod getSQLStateType_mid70;
		private static readonly Caffeine.Jni.JMethod getSchemaTerm_mid71;
		private static readonly Caffeine.Jni.JMethod getSchemas_mid72;
		private static readonly Caffeine.Jni.JMethod getSchemas_mid73;
		private static readonly Caffeine.Jni.JMethod getSearchStringEscape_mid74;
		private static readonly Caffeine.Jni.JMethod getStringFunctions_mid75;
		private static readonly Caffeine.Jni.JMethod getSuperTables_mid76;
		private static readonly Caffeine.Jni.JMethod getSuperTypes_mid77;
		private static readonly Caffeine.Jni.JMethod getSystemFunctions_mid78;
		private static readonly Caffeine.Jni.JMethod getTablePrivileges_mid79;
		private static readonly Caffeine.Jni.JMethod getTableTypes_mid80;
		private static readonly Caffeine.Jni.JMethod getTimeDateFunctions_mid81;
		private static readonly Caffeine.Jni.JMethod getUDTs_mid82;
		private static readonly Caffeine.Jni.JMethod getUserName_mid83;
		private static readonly Caffeine.Jni.JMethod getVersionColumns_mid84;
		private static readonly Caffeine.Jni.JMethod insertsAreDetected_mid85;
		private static readonly Caffeine.Jni.JMethod isCatalogAtStart_mid86;
		private static readonly Caffeine.Jni.JMethod nullPlusNonNullIsNull_mid87;
		private static readonly Caffeine.Jni.JMethod nullsAreSortedAtEnd_mid88;
		private static readonly Caffeine.Jni.JMethod nullsAreSortedAtStart_mid89;
		private static readonly Caffeine.Jni.JMethod nullsAreSortedHigh_mid90;
		private static readonly Caffeine.Jni.JMethod nullsAreSortedLow_mid91;
		private static readonly Caffeine.Jni.JMethod othersDeletesAreVisible_mid92;
		private static readonly Caffeine.Jni.JMethod othersInsertsAreVisible_mid93;
		private static readonly Caffeine.Jni.JMethod othersUpdatesAreVisible_mid94;
		private static readonly Caffeine.Jni.JMethod ownDeletesAreVisible_mid95;
		private static readonly Caffeine.Jni.JMethod ownInsertsAreVisible_mid96;
		private static readonly Caffeine.Jni.JMethod ownUpdatesAreVisible_mid97;
		private static readonly Caffeine.Jni.JMethod storesLowerCaseIdentifiers_mid98;
		private static readonly Caffeine.Jni.JMethod storesLowerCaseQuotedIdentifiers_mid99;
		private static readonly Caffeine.Jni.JMethod storesMixedCaseIdentifiers_mid100;
		private static readonly Caffeine.Jni.JMethod storesMixedCaseQuotedIdentifiers_mid101;
		private static readonly Caffeine.Jni.JMethod storesUpperCaseIdentifiers_mid102;
		private static readonly Caffeine.Jni.JMethod storesUpperCaseQuotedIdentifiers_mid103;
		private static readonly Caffeine.Jni.JMethod supportsANSI92EntryLevelSQL_mid104;
		private static readonly Caffeine.Jni.JMethod supportsANSI92FullSQL_mid105;
		private static readonly Caffeine.Jni.JMethod supportsANSI92IntermediateSQL_mid106;
		private static readonly Caffeine.Jni.JMethod supportsAlterTableWithAddColumn_mid107;
		private static readonly Caffeine.Jni.JMethod supportsAlterTableWithDropColumn_mid108;
		private static readonly Caffeine.Jni.JMethod supportsBatchUpdates_mid109;
		private static readonly Caffeine.Jni.JMethod supportsCatalogsInDataManipulation_mid110;
		private static readonly Caffeine.Jni.JMethod supportsCatalogsInIndexDefinitions_mid111;
		private static readonly Caffeine.Jni.JMethod supportsCatalogsInPrivilegeDefinitions_mid112;
		private static readonly Caffeine.Jni.JMethod supportsCatalogsInProcedureCalls_mid113;
		private static readonly Caffeine.Jni.JMethod supportsCatalogsInTableDefinitions_mid114;
		private static readonly Caffeine.Jni.JMethod supportsColumnAliasing_mid115;
		private static readonly Caffeine.Jni.JMethod supportsConvert_mid116;
		private static readonly Caffeine.Jni.JMethod supportsConvert_mid117;
		private static readonly Caffeine.Jni.JMethod supportsCoreSQLGrammar_mid118;
		private static readonly Caffeine.Jni.JMethod supportsCorrelatedSubqueries_mid119;
		private static readonly Caffeine.Jni.JMethod supportsDataDefinitionAndDataManipulationTransactions_mid120;
		private static readonly Caffeine.Jni.JMethod supportsDataManipulationTransactionsOnly_mid121;
		private static readonly Caffeine.Jni.JMethod supportsDifferentTableCorrelationNames_mid122;
		private static readonly Caffeine.Jni.JMethod supportsExpressionsInOrderBy_mid123;
		private static readonly Caffeine.Jni.JMethod supportsExtendedSQLGrammar_mid124;
		private static readonly Caffeine.Jni.JMethod supportsFullOuterJoins_mid125;
		private static readonly Caffeine.Jni.JMethod supportsGetGeneratedKeys_mid126;
		private static readonly Caffeine.Jni.JMethod supportsGroupBy_mid127;
		private static readonly Caffeine.Jni.JMethod supportsGroupByBeyondSelect_mid128;
		private static readonly Caffeine.Jni.JMethod supportsGroupByUnrelated_mid129;
		private static readonly Caffeine.Jni.JMethod supportsIntegrityEnhancementFacility_mid130;
		private static readonly Caffeine.Jni.JMethod supportsLikeEscapeClause_mid131;
		private static readonly Caffeine.Jni.JMethod supportsLimitedOuterJoins_mid132;
		private static readonly Caffeine.Jni.JMethod supportsMinimumSQLGrammar_mid133;
		private static readonly Caffeine.Jni.JMethod supportsMixedCaseIdentifiers_mid134;
		private static readonly Caffeine.Jni.JMethod supportsMixedCaseQuotedIdentifiers_mid135;
		private static readonly Caffeine.Jni.JMethod supportsMultipleOpenResults_mid136;
		private static readonly Caffeine.Jni.JMethod supportsMultipleResultSets_mid137;
		private static readonly Caffeine.Jni.JMethod supportsMultipleTransactions_mid138;
		private static readonly Caffeine.Jni.JMethod supportsNamedParameters_mid139;
		private static readonly Caffeine.Jni.JMethod supportsNonNullableColumns_mid140;
		private static readonly Caffeine.Jni.JMethod supportsOpenCursorsAcrossCommit_mid141;
		private static readonly Caffeine.Jni.JMethod supportsOpenCursorsAcrossRollback_mid142;
		private static readonly Caffeine.Jni.JMethod supportsOpenStatementsAcrossCommit_mid143;
		private static readonly Caffeine.Jni.JMethod supportsOpenStatementsAcrossRollback_mid144;
		private static readonly Caffeine.Jni.JMethod supportsOrderByUnrelated_mid145;
		private static readonly Caffeine.Jni.JMethod supportsOuterJoins_mid146;
		private static readonly Caffeine.Jni.JMethod supportsPositionedDelete_mid147;
		private static readonly Caffeine.Jni.JMethod supportsPositionedUpdate_mid148;
		private static readonly Caffeine.Jni.JMethod supportsResultSetConcurrency_mid149;
		private static readonly Caffeine.Jni.JMethod supportsResultSetHoldability_mid150;
		private static readonly Caffeine.Jni.JMethod supportsResultSetType_mid151;
		private static readonly Caffeine.Jni.JMethod supportsSavepoints_mid152;
		private static readonly Caffeine.Jni.JMethod supportsSchemasInDataManipulation_mid153;
		private static readonly Caffeine.Jni.JMethod supportsSchemasInIndexDefinitions_mid154;
		private static readonly Caffeine.Jni.JMethod supportsSchemasInPrivilegeDefinitions_mid155;
		private static readonly Caffeine.Jni.JMethod supportsSchemasInProcedureCalls_mid156;
		private static readonly Caffeine.Jni.JMethod supportsSchemasInTableDefinitions_mid157;
		private static readonly Caffeine.Jni.JMethod supportsSelectForUpdate_mid158;
		private static readonly Caffeine.Jni.JMethod supportsStatementPooling_mid159;
		private static readonly Caffeine.Jni.JMethod supportsStoredFunctionsUsingCallSyntax_mid160;
		private static readonly Caffeine.Jni.JMethod supportsStoredProcedures_mid161;
		private static readonly Caffeine.Jni.JMethod supportsSubqueriesInComparisons_mid162;
		private static readonly Caffeine.Jni.JMethod supportsSubqueriesInExists_mid163;
		private static readonly Caffeine.Jni.JMethod supportsSubqueriesInIns_mid164;
		private static readonly Caffeine.Jni.JMethod supportsSubqueriesInQuantifieds_mid165;
		private static readonly Caffeine.Jni.JMethod supportsTableCorrelationNames_mid166;
		private static readonly Caffeine.Jni.JMethod supportsTransactionIsolationLevel_mid167;
		private static readonly Caffeine.Jni.JMethod supportsTransactions_mid168;
		private static readonly Caffeine.Jni.JMethod supportsUnion_mid169;
		private static readonly Caffeine.Jni.JMethod supportsUnionAll_mid170;
		private static readonly Caffeine.Jni.JMethod updatesAreDetected_mid171;
		private static readonly Caffeine.Jni.JMethod usesLocalFilePerTable_mid172;
		private static readonly Caffeine.Jni.JMethod usesLocalFiles_mid173;
		/// <summary>
		/// unwrap_mid174 and isWrapperFor_mid175 serve the Wrapper interface that this class also
		/// implements, and both take a java.lang.Class argument.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod unwrap_mid174;
		private static readonly Caffeine.Jni.JMethod isWrapperFor_mid175;

		/// <summary>
		/// Looks up every method ID once, before any instance can make a call. Each descriptor must
		/// name the exact Java parameter and return types of its method, or that method will not be
		/// found. For example, "(II)Z" means two ints returning a boolean, and
		/// "()Ljava/sql/ResultSet;" means no arguments returning a ResultSet.
		/// </summary>
		static DatabaseMetaDataJNIImpl()
		{
			// The class name uses slashes, as JNI expects, not dots. Every GetMethod call below
			// depends on this handle, so it must be assigned first.
			clazz = Caffeine.Jni.JClass.ForName("java/sql/DatabaseMetaData");
			// If any GetMethod call here throws, C# turns it into a TypeInitializationException,
			// and the whole type stays unusable for the rest of the process, not just the method
			// whose lookup failed.
			getURL_mid0 = clazz.GetMethod("getURL", "()Ljava/lang/String;");
			// The descriptor names the interface java/sql/Connection, which is what the Java
			// method declares. The driver's concrete class does not appear here.
			getConnection_mid1 = clazz.GetMethod("getConnection", "()Ljava/sql/Connection;");
			// "()Z" means no arguments and a boolean result. Most capability checks in this block
			// share that shape.
			isReadOnly_mid2 = clazz.GetMethod("isReadOnly", "()Z");
			// Each of the four parameters is written as Ljava/lang/String; and the semicolon ends
			// each class name, so every one must stay for the descriptor to match.
			getAttributes_mid3 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getTypeInfo_mid4 = clazz.GetMethod("getTypeInfo", "()Ljava/sql/ResultSet;");
			getColumns_mid5 = clazz.GetMethod("getColumns", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			// The last parameter is a String array, not a single String. The wrapper passes its C#
			// array in that position.
			getTables_mid6 = clazz.GetMethod("getTables", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;[Ljava/lang/String;)Ljava/sql/ResultSet;");
			getDriverName_mid7 = clazz.GetMethod("getDriverName", "()Ljava/lang/String;");
			locatorsUpdateCopy_mid8 = clazz.GetMethod("locatorsUpdateCopy", "()Z");
			// "()I" marks an int result, which the matching getter reads with CallInt.
			getResultSetHoldability_mid9 = clazz.GetMethod("getResultSetHoldability", "()I");
			allProceduresAreCallable_mid10 = clazz.GetMethod("allProceduresAreCallable", "()Z");
			allTablesAreSelectable_mid11 = clazz.GetMethod("allTablesAreSelectable", "()Z");
			autoCommitFailureClosesAllResultSets_mid12 = clazz.GetMethod("autoCommitFailureClosesAllResultSets", "()Z");
			dataDefinitionCausesTransactionCommit_mid13 = clazz.GetMethod("dataDefinitionCausesTransactionCommit", "()Z");
			dataDefinitionIgnoredInTransactions_mid14 = clazz.GetMethod("dataDefinitionIgnoredInTransactions", "()Z");
			// "(I)Z" takes one int and returns a boolean. The other detection and visibility
			// checks and the single-int supports checks use the same shape.
			deletesAreDetected_mid15 = clazz.GetMethod("deletesAreDetected", "(I)Z");
			doesMaxRowSizeIncludeBlobs_mid16 = clazz.GetMethod("doesMaxRowSizeIncludeBlobs", "()Z");
			generatedKeyAlwaysReturned_mid17 = clazz.GetMethod("generatedKeyAlwaysReturned", "()Z");
			// The trailing "IZ" means the fourth argument is an int and the fifth a boolean. The
			// C# wrapper must pass them in that same order.
			getBestRowIdentifier_mid18 = clazz.GetMethod("getBestRowIdentifier", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;IZ)Ljava/sql/ResultSet;");
			getCatalogSeparator_mid19 = clazz.GetMethod("getCatalogSeparator", "()Ljava/lang/String;");
			getCatalogTerm_mid20 = clazz.GetMethod("getCatalogTerm", "()Ljava/lang/String;");
			getCatalogs_mid21 = clazz.GetMethod("getCatalogs", "()Ljava/sql/ResultSet;");
			getClientInfoProperties_mid22 = clazz.GetMethod("getClientInfoProperties", "()Ljava/sql/ResultSet;");
			getColumnPrivileges_mid23 = clazz.GetMethod("getColumnPrivileges", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			// Six String parameters in a row. The descriptor gives no hint which are parent and
			// which are foreign, so only the order of the C# arguments decides it.
			getCrossReference_mid24 = clazz.GetMethod("getCrossReference", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getDatabaseMajorVersion_mid25 = clazz.GetMethod("getDatabaseMajorVersion", "()I");
			getDatabaseMinorVersion_mid26 = clazz.GetMethod("getDatabaseMinorVersion", "()I");
			getDatabaseProductName_mid27 = clazz.GetMethod("getDatabaseProductName", "()Ljava/lang/String;");
			getDatabaseProductVersion_mid28 = clazz.GetMethod("getDatabaseProductVersion", "()Ljava/lang/String;");
			getDefaultTransactionIsolation_mid29 = clazz.GetMethod("getDefaultTransactionIsolation", "()I");
			getDriverMajorVersion_mid30 = clazz.GetMethod("getDriverMajorVersion", "()I");
			getDriverMinorVersion_mid31 = clazz.GetMethod("getDriverMinorVersion", "()I");
			getDriverVersion_mid32 = clazz.GetMethod("getDriverVersion", "()Ljava/lang/String;");
			// Three String parameters, the shape shared by the key, procedure, privilege and
			// super-table lookups.
			getExportedKeys_mid33 = clazz.GetMethod("getExportedKeys", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getExtraNameCharacters_mid34 = clazz.GetMethod("getExtraNameCharacters", "()Ljava/lang/String;");
			getFunctionColumns_mid35 = clazz.GetMethod("getFunctionColumns", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getFunctions_mid36 = clazz.GetMethod("getFunctions", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getIdentifierQuoteString_mid37 = clazz.GetMethod("getIdentifierQuoteString", "()Ljava/lang/String;");
			getImportedKeys_mid38 = clazz.GetMethod("getImportedKeys", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			// The trailing "ZZ" means two booleans follow the three strings, so both C# bool
			// arguments must be passed in this order.
			getIndexInfo_mid39 = clazz.GetMethod("getIndexInfo", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;ZZ)Ljava/sql/ResultSet;");
			getJDBCMajorVersion_mid40 = clazz.GetMethod("getJDBCMajorVersion", "()I");
			getJDBCMinorVersion_mid41 = clazz.GetMethod("getJDBCMinorVersion", "()I");
			getMaxBinaryLiteralLength_mid42 = clazz.GetMethod("getMaxBinaryLiteralLength", "()I");
			getMaxCatalogNameLength_mid43 = clazz.GetMethod("getMaxCatalogNameLength", "()I");
			getMaxCharLiteralLength_mid44 = clazz.GetMethod("getMaxCharLiteralLength", "()I");
			getMaxColumnNameLength_mid45 = clazz.GetMethod("getMaxColumnNameLength", "()I");
			getMaxColumnsInGroupBy_mid46 = clazz.GetMethod("getMaxColumnsInGroupBy", "()I");
			getMaxColumnsInIndex_mid47 = clazz.GetMethod("getMaxColumnsInIndex", "()I");
			getMaxColumnsInOrderBy_mid48 = clazz.GetMethod("getMaxColumnsInOrderBy", "()I");
			getMaxColumnsInSelect_mid49 = clazz.GetMethod("getMaxColumnsInSelect", "()I");
			getMaxColumnsInTable_mid50 = clazz.GetMethod("getMaxColumnsInTable", "()I");
			getMaxConnections_mid51 = clazz.GetMethod("getMaxConnections", "()I");
			getMaxCursorNameLength_mid52 = clazz.GetMethod("getMaxCursorNameLength", "()I");
			getMaxIndexLength_mid53 = clazz.GetMethod("getMaxIndexLength", "()I");
			getMaxProcedureNameLength_mid54 = clazz.GetMethod("getMaxProcedureNameLength", "()I");
			getMaxRowSize_mid55 = clazz.GetMethod("getMaxRowSize", "()I");
			getMaxSchemaNameLength_mid56 = clazz.GetMethod("getMaxSchemaNameLength", "()I");
			getMaxStatementLength_mid57 = clazz.GetMethod("getMaxStatementLength", "()I");
			getMaxStatements_mid58 = clazz.GetMethod("getMaxStatements", "()I");
			getMaxTableNameLength_mid59 = clazz.GetMethod("getMaxTableNameLength", "()I");
			getMaxTablesInSelect_mid60 = clazz.GetMethod("getMaxTablesInSelect", "()I");
			getMaxUserNameLength_mid61 = clazz.GetMethod("getMaxUserNameLength", "()I");
			getNumericFunctions_mid62 = clazz.GetMethod("getNumericFunctions", "()Ljava/lang/String;");
			getPrimaryKeys_mid63 = clazz.GetMethod("getPrimaryKeys", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getProcedureColumns_mid64 = clazz.GetMethod("getProcedureColumns", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getProcedureTerm_mid65 = clazz.GetMethod("getProcedureTerm", "()Ljava/lang/String;");
			getProcedures_mid66 = clazz.GetMethod("getProcedures", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getPseudoColumns_mid67 = clazz.GetMethod("getPseudoColumns", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			// The result type is the class java/sql/RowIdLifetime, matching the RowIdLifetime
			// wrapper built in getRowIdLifetime.
			getRowIdLifetime_mid68 = clazz.GetMethod("getRowIdLifetime", "()Ljava/sql/RowIdLifetime;");
			getSQLKeywords_mid69 = clazz.GetMethod("getSQLKeywords", "()Ljava/lang/String;");
			getSQLStateType_mid70 = clazz.GetMethod("getSQLStateType", "()I");
			getSchemaTerm_mid71 = clazz.GetMethod("getSchemaTerm", "()Ljava/lang/String;");
			// The empty parameter list selects the no-argument getSchemas.
			getSchemas_mid72 = clazz.GetMethod("getSchemas", "()Ljava/sql/ResultSet;");
			// Java overloads share one name, so the descriptor is the only thing that tells them
			// apart. This is the two-string overload, and mid72 above is the no-argument one. If
			// the two descriptors were swapped, each C# overload would call the other Java method.
			getSchemas_mid73 = clazz.GetMethod("getSchemas", "(Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getSearchStringEscape_mid74 = clazz.GetMethod("getSearchStringEscape", "()Ljava/lang/String;");
			getStringFunctions_mid75 = clazz.GetMethod("getStringFunctions", "()Ljava/lang/String;");
			getSuperTables_mid76 = clazz.GetMethod("getSuperTables", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getSuperTypes_mid77 = clazz.GetMethod("getSuperTypes", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getSystemFunctions_mid78 = clazz.GetMethod("getSystemFunctions", "()Ljava/lang/String;");
			getTablePrivileges_mid79 = clazz.GetMethod("getTablePrivileges", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			getTableTypes_mid80 = clazz.GetMethod("getTableTypes", "()Ljava/sql/ResultSet;");
			getTimeDateFunctions_mid81 = clazz.GetMethod("getTimeDateFunctions", "()Ljava/lang/String;");
			// The last parameter is an int array. The descriptor must keep "[I" so that the C#
			// int[] argument lines up with it.
			getUDTs_mid82 = clazz.GetMethod("getUDTs", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;[I)Ljava/sql/ResultSet;");
			getUserName_mid83 = clazz.GetMethod("getUserName", "()Ljava/lang/String;");
			getVersionColumns_mid84 = clazz.GetMethod("getVersionColumns", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/ResultSet;");
			insertsAreDetected_mid85 = clazz.GetMethod("insertsAreDetected", "(I)Z");
			isCatalogAtStart_mid86 = clazz.GetMethod("isCatalogAtStart", "()Z");
			nullPlusNonNullIsNull_mid87 = clazz.GetMethod("nullPlusNonNullIsNull", "()Z");
			nullsAreSortedAtEnd_mid88 = clazz.GetMethod("nullsAreSortedAtEnd", "()Z");
			nullsAreSortedAtStart_mid89 = clazz.GetMethod("nullsAreSortedAtStart", "()Z");
			nullsAreSortedHigh_mid90 = clazz.GetMethod("nullsAreSortedHigh", "()Z");
			nullsAreSortedLow_mid91 = clazz.GetMethod("nullsAreSortedLow", "()Z");
			othersDeletesAreVisible_mid92 = clazz.GetMethod("othersDeletesAreVisible", "(I)Z");
			othersInsertsAreVisible_mid93 = clazz.GetMethod("othersInsertsAreVisible", "(I)Z");
			othersUpdatesAreVisible_mid94 = clazz.GetMethod("othersUpdatesAreVisible", "(I)Z");
			ownDeletesAreVisible_mid95 = clazz.GetMethod("ownDeletesAreVisible", "(I)Z");
			ownInsertsAreVisible_mid96 = clazz.GetMethod("ownInsertsAreVisible", "(I)Z");
			ownUpdatesAreVisible_mid97 = clazz.GetMethod("ownUpdatesAreVisible", "(I)Z");
			storesLowerCaseIdentifiers_mid98 = clazz.GetMethod("storesLowerCaseIdentifiers", "()Z");
			storesLowerCaseQuotedIdentifiers_mid99 = clazz.GetMethod("storesLowerCaseQuotedIdentifiers", "()Z");
			storesMixedCaseIdentifiers_mid100 = clazz.GetMethod("storesMixedCaseIdentifiers", "()Z");
			storesMixedCaseQuotedIdentifiers_mid101 = clazz.GetMethod("storesMixedCaseQuotedIdentifiers", "()Z");
			storesUpperCaseIdentifiers_mid102 = clazz.GetMethod("storesUpperCaseIdentifiers", "()Z");
			storesUpperCaseQuotedIdentifiers_mid103 = clazz.GetMethod("storesUpperCaseQuotedIdentifiers", "()Z");
			supportsANSI92EntryLevelSQL_mid104 = clazz.GetMethod("supportsANSI92EntryLevelSQL", "()Z");
			supportsANSI92FullSQL_mid105 = clazz.GetMethod("supportsANSI92FullSQL", "()Z");
			supportsANSI92IntermediateSQL_mid106 = clazz.GetMethod("supportsANSI92IntermediateSQL", "()Z");
			supportsAlterTableWithAddColumn_mid107 = clazz.GetMethod("supportsAlterTableWithAddColumn", "()Z");
			supportsAlterTableWithDropColumn_mid108 = clazz.GetMethod("supportsAlterTableWithDropColumn", "()Z");
			supportsBatchUpdates_mid109 = clazz.GetMethod("supportsBatchUpdates", "()Z");
			supportsCatalogsInDataManipulation_mid110 = clazz.GetMethod("supportsCatalogsInDataManipulation", "()Z");
			supportsCatalogsInIndexDefinitions_mid111 = clazz.GetMethod("supportsCatalogsInIndexDefinitions", "()Z");
			supportsCatalogsInPrivilegeDefinitions_mid112 = clazz.GetMethod("supportsCatalogsInPrivilegeDefinitions", "()Z");
			supportsCatalogsInProcedureCalls_mid113 = clazz.GetMethod("supportsCatalogsInProcedureCalls", "()Z");
			supportsCatalogsInTableDefinitions_mid114 = clazz.GetMethod("supportsCatalogsInTableDefinitions", "()Z");
			supportsColumnAliasing_mid115 = clazz.GetMethod("supportsColumnAliasing", "()Z");
			// The empty parameter list selects the no-argument supportsConvert. The two-int one
			// follows.
			supportsConvert_mid116 = clazz.GetMethod("supportsConvert", "()Z");
			// This is the two-int overload of supportsConvert, while mid116 is the parameterless
			// one. Only the descriptor keeps them apart.
			supportsConvert_mid117 = clazz.GetMethod("supportsConvert", "(II)Z");
			supportsCoreSQLGrammar_mid118 = clazz.GetMethod("supportsCoreSQLGrammar", "()Z");
			supportsCorrelatedSubqueries_mid119 = clazz.GetMethod("supportsCorrelatedSubqueries", "()Z");
			supportsDataDefinitionAndDataManipulationTransactions_mid120 = clazz.GetMethod("supportsDataDefinitionAndDataManipulationTransactions", "()Z");
			supportsDataManipulationTransactionsOnly_mid121 = clazz.GetMethod("supportsDataManipulationTransactionsOnly", "()Z");
			supportsDifferentTableCorrelationNames_mid122 = clazz.GetMethod("supportsDifferentTableCorrelationNames", "()Z");
			supportsExpressionsInOrderBy_mid123 = clazz.GetMethod("supportsExpressionsInOrderBy", "()Z");
			supportsExtendedSQLGrammar_mid124 = clazz.GetMethod("supportsExtendedSQLGrammar", "()Z");
			supportsFullOuterJoins_mid125 = clazz.GetMethod("supportsFullOuterJoins", "()Z");
			supportsGetGeneratedKeys_mid126 = clazz.GetMethod("supportsGetGeneratedKeys", "()Z");
			supportsGroupBy_mid127 = clazz.GetMethod("supportsGroupBy", "()Z");
			supportsGroupByBeyondSelect_mid128 = clazz.GetMethod("supportsGroupByBeyondSelect", "()Z");
			supportsGroupByUnrelated_mid129 = clazz.GetMethod("supportsGroupByUnrelated", "()Z");
			supportsIntegrityEnhancementFacility_mid130 = clazz.GetMethod("supportsIntegrityEnhancementFacility", "()Z");
			supportsLikeEscapeClause_mid131 = clazz.GetMethod("supportsLikeEscapeClause", "()Z");
			supportsLimitedOuterJoins_mid132 = clazz.GetMethod("supportsLimitedOuterJoins", "()Z");
			supportsMinimumSQLGrammar_mid133 = clazz.GetMethod("supportsMinimumSQLGrammar", "()Z");
			supportsMixedCaseIdentifiers_mid134 = clazz.GetMethod("supportsMixedCaseIdentifiers", "()Z");
			supportsMixedCaseQuotedIdentifiers_mid135 = clazz.GetMethod("supportsMixedCaseQuotedIdentifiers", "()Z");
			supportsMultipleOpenResults_mid136 = clazz.GetMethod("supportsMultipleOpenResults", "()Z");
			supportsMultipleResultSets_mid137 = clazz.GetMethod("supportsMultipleResultSets", "()Z");
			supportsMultipleTransactions_mid138 = clazz.GetMethod("supportsMultipleTransactions", "()Z");
			supportsNamedParameters_mid139 = clazz.GetMethod("supportsNamedParameters", "()Z");
			supportsNonNullableColumns_mid140 = clazz.GetMethod("supportsNonNullableColumns", "()Z");
			supportsOpenCursorsAcrossCommit_mid141 = clazz.GetMethod("supportsOpenCursorsAcrossCommit", "()Z");
			supportsOpenCursorsAcrossRollback_mid142 = clazz.GetMethod("supportsOpenCursorsAcrossRollback", "()Z");
			supportsOpenStatementsAcrossCommit_mid143 = clazz.GetMethod("supportsOpenStatementsAcrossCommit", "()Z");
			supportsOpenStatementsAcrossRollback_mid144 = clazz.GetMethod("supportsOpenStatementsAcrossRollback", "()Z");
			supportsOrderByUnrelated_mid145 = clazz.GetMethod("supportsOrderByUnrelated", "()Z");
			supportsOuterJoins_mid146 = clazz.GetMethod("supportsOuterJoins", "()Z");
			supportsPositionedDelete_mid147 = clazz.GetMethod("supportsPositionedDelete", "()Z");
			supportsPositionedUpdate_mid148 = clazz.GetMethod("supportsPositionedUpdate", "()Z");
			// "(II)Z" takes the result set type first and the concurrency second.
			supportsResultSetConcurrency_mid149 = clazz.GetMethod("supportsResultSetConcurrency", "(II)Z");
			supportsResultSetHoldability_mid150 = clazz.GetMethod("supportsResultSetHoldability", "(I)Z");
			supportsResultSetType_mid151 = clazz.GetMethod("supportsResultSetType", "(I)Z");
			supportsSavepoints_mid152 = clazz.GetMethod("supportsSavepoints", "()Z");
			supportsSchemasInDataManipulation_mid153 = clazz.GetMethod("supportsSchemasInDataManipulation", "()Z");
			supportsSchemasInIndexDefinitions_mid154 = clazz.GetMethod("supportsSchemasInIndexDefinitions", "()Z");
			supportsSchemasInPrivilegeDefinitions_mid155 = clazz.GetMethod("supportsSchemasInPrivilegeDefinitions", "()Z");
			supportsSchemasInProcedureCalls_mid156 = clazz.GetMethod("supportsSchemasInProcedureCalls", "()Z");
			supportsSchemasInTableDefinitions_mid157 = clazz.GetMethod("supportsSchemasInTableDefinitions", "()Z");
			supportsSelectForUpdate_mid158 = clazz.GetMethod("supportsSelectForUpdate", "()Z");
			supportsStatementPooling_mid159 = clazz.GetMethod("supportsStatementPooling", "()Z");
			supportsStoredFunctionsUsingCallSyntax_mid160 = clazz.GetMethod("supportsStoredFunctionsUsingCallSyntax", "()Z");
			supportsStoredProcedures_mid161 = clazz.GetMethod("supportsStoredProcedures", "()Z");
			supportsSubqueriesInComparisons_mid162 = clazz.GetMethod("supportsSubqueriesInComparisons", "()Z");
			supportsSubqueriesInExists_mid163 = clazz.GetMethod("supportsSubqueriesInExists", "()Z");
			supportsSubqueriesInIns_mid164 = clazz.GetMethod("supportsSubqueriesInIns", "()Z");
			supportsSubqueriesInQuantifieds_mid165 = clazz.GetMethod("supportsSubqueriesInQuantifieds", "()Z");
			supportsTableCorrelationNames_mid166 = clazz.GetMethod("supportsTableCorrelationNames", "()Z");
			// Takes one int isolation code, the same "(I)Z" shape as the visibility checks.
			supportsTransactionIsolationLevel_mid167 = clazz.GetMethod("supportsTransactionIsolationLevel", "(I)Z");
			supportsTransactions_mid168 = clazz.GetMethod("supportsTransactions", "()Z");
			supportsUnion_mid169 = clazz.GetMethod("supportsUnion", "()Z");
			supportsUnionAll_mid170 = clazz.GetMethod("supportsUnionAll", "()Z");
			updatesAreDetected_mid171 = clazz.GetMethod("updatesAreDetected", "(I)Z");
			usesLocalFilePerTable_mid172 = clazz.GetMethod("usesLocalFilePerTable", "()Z");
			usesLocalFiles_mid173 = clazz.GetMethod("usesLocalFiles", "()Z");
			// Takes a java.lang.Class and returns a plain Object. The C# side therefore gets back
			// an untyped wrapper and must convert it itself.
			unwrap_mid174 = clazz.GetMethod("unwrap", "(Ljava/lang/Class;)Ljava/lang/Object;");
			// Takes the same Class parameter as unwrap, but returns a boolean that the wrapper
			// reads through CallBoolean.
			isWrapperFor_mid175 = clazz.GetMethod("isWrapperFor", "(Ljava/lang/Class;)Z");
		}

		/// <summary>
		/// Wraps an existing Java reference. It does not create a Java object, and the base class
		/// takes ownership of the handle.
		/// </summary>
		public DatabaseMetaDataJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{ }

		/// <summary>
		/// Every call builds a new C# wrapper around the returned reference, so two calls never
		/// return the same C# instance even when the Java string is the same.
		/// </summary>
		public java.lang.String getURL()
		{
			// CallObject with only the receiver matches the empty parameter list of
			// "()Ljava/lang/String;", and the returned handle goes straight into the
			// java.lang.String constructor.
			java.lang.String res =
				new java.lang.String(getURL_mid0.CallObject(this));
			return res;
		}

		/// <summary>
		/// Always wraps the result as ConnectionJNIImpl, whatever concrete Connection class the
		/// driver returns in Java.
		/// </summary>
		public Connection getConnection()
		{
			// The local is typed as ConnectionJNIImpl but returned as the Connection interface,
			// which compiles only because ConnectionJNIImpl implements Connection.
			ConnectionJNIImpl res =
				new ConnectionJNIImpl(getConnection_mid1.CallObject(this));
			return res;
		}

		/// <summary>
		/// Forwards to the live Java object every time. Nothing is cached, so the answer reflects
		/// the driver's state at the moment of the call.
		/// </summary>
		public bool isReadOnly()
		{
			// CallBoolean matches the "Z" return of this ID's descriptor. Reading a
			// boolean-returning Java method through CallInt or CallObject would not match its
			// return type.
			bool res = isReadOnly_mid2.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The four strings are catalog, schema pattern, type name pattern and attribute name
		/// pattern, in the order of the Java descriptor. Each is boxed to object for the variadic
		/// call.
		/// </summary>
		public ResultSet getAttributes(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getAttributes_mid3.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3));
			return res;
		}

		/// <summary>
		/// Each catalog query returns a new ResultSetJNIImpl. The caller owns that Java result set
		/// and must close it through the wrapper.
		/// </summary>
		public ResultSet getTypeInfo()
		{
			// The local has the concrete type ResultSetJNIImpl while the method returns the
			// ResultSet interface. Every result set method in this class follows the same pattern.
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getTypeInfo_mid4.CallObject(this));
			return res;
		}

		/// <summary>
		/// The arguments reach Java positionally, so swapping two C# arguments silently changes the
		/// query instead of failing.
		/// </summary>
		public ResultSet getColumns(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getColumns_mid5.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3));
			return res;
		}

		/// <summary>
		/// arg3 is the table type filter, passed as the array in the last slot of the descriptor.
		/// </summary>
		public ResultSet getTables(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String[] arg3)
		{
			// arg3 is cast to object like the strings, so the whole array travels as one argument
			// in the fourth position.
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getTables_mid6.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3));
			return res;
		}

		/// <summary>
		/// Returns a new wrapper around the driver's name string on every call.
		/// </summary>
		public java.lang.String getDriverName()
		{
			java.lang.String res =
				new java.lang.String(getDriverName_mid7.CallObject(this));
			return res;
		}

		/// <summary>
		/// Passes only the receiver, matching the empty "()Z" descriptor, and returns Java's
		/// boolean without any conversion.
		/// </summary>
		public bool locatorsUpdateCopy()
		{
			bool res = locatorsUpdateCopy_mid8.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// Returns a raw int holdability code. No C# enum maps it, so callers compare against the
		/// Java values.
		/// </summary>
		public int getResultSetHoldability()
		{
			// CallInt matches the "()I" descriptor. The int comes back exactly as the driver
			// produced it, with no range check on the C# side.
			int res = getResultSetHoldability_mid9.CallInt(this);
			return res;
		}

		/// <summary>
		/// The boolean comes straight from the driver, and this class keeps no copy between calls.
		/// </summary>
		public bool allProceduresAreCallable()
		{
			bool res = allProceduresAreCallable_mid10.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// Same no-argument boolean pattern, bound to mid11. Changing the suffix here would send
		/// the call to a different Java method.
		/// </summary>
		public bool allTablesAreSelectable()
		{
			bool res = allTablesAreSelectable_mid11.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// This describes what the driver does after a failed auto-commit. The wrapper only relays
		/// the answer and closes nothing itself.
		/// </summary>
		public bool autoCommitFailureClosesAllResultSets()
		{
			bool res = autoCommitFailureClosesAllResultSets_mid12.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// This and the next method are two separate questions about data definition statements
		/// inside transactions, and each is answered by its own JNI call.
		/// </summary>
		public bool dataDefinitionCausesTransactionCommit()
		{
			bool res = dataDefinitionCausesTransactionCommit_mid13.CallBoolean(this);
			return res;
		}

		public bool dataDefinitionIgnoredInTransactions()
		{
			bool res = dataDefinitionIgnoredInTransactions_mid14.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// arg0 is a result set type code, passed as a plain int to match the "(I)Z" descriptor.
		/// The other visibility and detection checks below take the same argument.
		/// </summary>
		public bool deletesAreDetected(int arg0)
		{
			bool res = deletesAreDetected_mid15.CallBoolean(this, arg0);
			return res;
		}

		/// <summary>
		/// The answer qualifies getMaxRowSize: it tells whether that size counts the long character
		/// and binary types.
		/// </summary>
		public bool doesMaxRowSizeIncludeBlobs()
		{
			bool res = doesMaxRowSizeIncludeBlobs_mid16.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// Answered by the driver on each call. Nothing here ties it to supportsGetGeneratedKeys
		/// further down.
		/// </summary>
		public bool generatedKeyAlwaysReturned()
		{
			bool res = generatedKeyAlwaysReturned_mid17.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// arg3 is one of the bestRow scope codes and arg4 is the nullable flag. Both are boxed
		/// here, unlike the boolean calls, which pass ints unboxed.
		/// </summary>
		public ResultSet getBestRowIdentifier(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,int arg3,bool arg4)
		{
			// The five values go out in descriptor order: three strings, then the scope int, then
			// the nullable bool. For example, with bestRowSession as arg3, the Java method
			// receives 2 in its int slot.
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getBestRowIdentifier_mid18.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3,(object)arg4));
			return res;
		}

		/// <summary>
		/// Returns a new wrapper around the separator string. The C# side does not check its length
		/// or content.
		/// </summary>
		public java.lang.String getCatalogSeparator()
		{
			java.lang.String res =
				new java.lang.String(getCatalogSeparator_mid19.CallObject(this));
			return res;
		}

		/// <summary>
		/// getCatalogTerm, getSchemaTerm and getProcedureTerm each return the driver's own word for
		/// that concept as a wrapped Java string.
		/// </summary>
		public java.lang.String getCatalogTerm()
		{
			java.lang.String res =
				new java.lang.String(getCatalogTerm_mid20.CallObject(this));
			return res;
		}

		/// <summary>
		/// Takes no arguments and returns a new result set wrapper on each call.
		/// </summary>
		public ResultSet getCatalogs()
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getCatalogs_mid21.CallObject(this));
			return res;
		}

		/// <summary>
		/// Takes no arguments and hands back a fresh ResultSetJNIImpl, like getCatalogs.
		/// </summary>
		public ResultSet getClientInfoProperties()
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getClientInfoProperties_mid22.CallObject(this));
			return res;
		}

		/// <summary>
		/// The four strings go to Java in descriptor order, and the last is the column name
		/// pattern. The wrapper does not inspect or escape any of them.
		/// </summary>
		public ResultSet getColumnPrivileges(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getColumnPrivileges_mid23.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3));
			return res;
		}

		/// <summary>
		/// The six strings form two triples: the first three identify the parent table and the last
		/// three the foreign table, in the descriptor's order.
		/// </summary>
		public ResultSet getCrossReference(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3,java.lang.String arg4,java.lang.String arg5)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getCrossReference_mid24.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3,(object)arg4,(object)arg5));
			return res;
		}

		/// <summary>
		/// The major and minor versions come from two separate JNI calls, so reading them together
		/// takes two round trips into Java.
		/// </summary>
		public int getDatabaseMajorVersion()
		{
			int res = getDatabaseMajorVersion_mid25.CallInt(this);
			return res;
		}

		/// <summary>
		/// Bound to mid26. No method here returns both the major and the minor version, so pairing
		/// them is left to the caller.
		/// </summary>
		public int getDatabaseMinorVersion()
		{
			int res = getDatabaseMinorVersion_mid26.CallInt(this);
			return res;
		}

		/// <summary>
		/// The Java string is wrapped, not converted, so the caller gets a java.lang.String rather
		/// than a System.String.
		/// </summary>
		public java.lang.String getDatabaseProductName()
		{
			java.lang.String res =
				new java.lang.String(getDatabaseProductName_mid27.CallObject(this));
			return res;
		}

		/// <summary>
		/// The product version comes back as free text, unlike the numeric major and minor versions
		/// above.
		/// </summary>
		public java.lang.String getDatabaseProductVersion()
		{
			java.lang.String res =
				new java.lang.String(getDatabaseProductVersion_mid28.CallObject(this));
			return res;
		}

		/// <summary>
		/// Returns the raw Java isolation code, which is the same kind of value
		/// supportsTransactionIsolationLevel takes.
		/// </summary>
		public int getDefaultTransactionIsolation()
		{
			int res = getDefaultTransactionIsolation_mid29.CallInt(this);
			return res;
		}

		/// <summary>
		/// getDriverMajorVersion and getDriverMinorVersion return ints through CallInt.
		/// getDriverVersion below returns the full version as a wrapped string instead.
		/// </summary>
		public int getDriverMajorVersion()
		{
			int res = getDriverMajorVersion_mid30.CallInt(this);
			return res;
		}

		public int getDriverMinorVersion()
		{
			int res = getDriverMinorVersion_mid31.CallInt(this);
			return res;
		}

		public java.lang.String getDriverVersion()
		{
			java.lang.String res =
				new java.lang.String(getDriverVersion_mid32.CallObject(this));
			return res;
		}

		/// <summary>
		/// The three strings are catalog, schema and table. The result set wrapper is new on every
		/// call.
		/// </summary>
		public ResultSet getExportedKeys(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getExportedKeys_mid33.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		public java.lang.String getExtraNameCharacters()
		{
			java.lang.String res =
				new java.lang.String(getExtraNameCharacters_mid34.CallObject(this));
			return res;
		}

		/// <summary>
		/// Four strings in descriptor order; the last is the column name pattern.
		/// </summary>
		public ResultSet getFunctionColumns(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getFunctionColumns_mid35.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3));
			return res;
		}

		/// <summary>
		/// Takes three strings in the same catalog, schema, name order as getProcedures.
		/// </summary>
		public ResultSet getFunctions(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getFunctions_mid36.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		/// <summary>
		/// The quote string is returned wrapped. The wrapper does not apply it to any identifiers.
		/// </summary>
		public java.lang.String getIdentifierQuoteString()
		{
			java.lang.String res =
				new java.lang.String(getIdentifierQuoteString_mid37.CallObject(this));
			return res;
		}

		/// <summary>
		/// Has the same three-string shape as getExportedKeys and looks at the same foreign keys
		/// from the other table's side.
		/// </summary>
		public ResultSet getImportedKeys(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getImportedKeys_mid38.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		/// <summary>
		/// arg3 and arg4 are the two booleans from the "ZZ" tail of the descriptor, boxed before
		/// the call.
		/// </summary>
		public ResultSet getIndexInfo(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,bool arg3,bool arg4)
		{
			// For example, getIndexInfo(c, s, t, true, false) puts true in the first boolean slot
			// and false in the second. Swapping the two C# values changes which filter Java
			// applies.
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getIndexInfo_mid39.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3,(object)arg4));
			return res;
		}

		/// <summary>
		/// These are the JDBC version numbers the driver reports, separate from the driver's own
		/// version.
		/// </summary>
		public int getJDBCMajorVersion()
		{
			int res = getJDBCMajorVersion_mid40.CallInt(this);
			return res;
		}

		public int getJDBCMinorVersion()
		{
			int res = getJDBCMinorVersion_mid41.CallInt(this);
			return res;
		}

		/// <summary>
		/// The getMax methods return the driver's int as is. In JDBC a 0 means no limit or unknown,
		/// so do not treat 0 as a real maximum.
		/// </summary>
		public int getMaxBinaryLiteralLength()
		{
			int res = getMaxBinaryLiteralLength_mid42.CallInt(this);
			return res;
		}

		public int getMaxCatalogNameLength()
		{
			int res = getMaxCatalogNameLength_mid43.CallInt(this);
			return res;
		}

		public int getMaxCharLiteralLength()
		{
			int res = getMaxCharLiteralLength_mid44.CallInt(this);
			return res;
		}

		public int getMaxColumnNameLength()
		{
			int res = getMaxColumnNameLength_mid45.CallInt(this);
			return res;
		}

		/// <summary>
		/// The three getMaxColumnsIn limits for GROUP BY, index and ORDER BY are separate values,
		/// each fetched with its own method ID.
		/// </summary>
		public int getMaxColumnsInGroupBy()
		{
			int res = getMaxColumnsInGroupBy_mid46.CallInt(this);
			return res;
		}

		public int getMaxColumnsInIndex()
		{
			int res = getMaxColumnsInIndex_mid47.CallInt(this);
			return res;
		}

		public int getMaxColumnsInOrderBy()
		{
			int res = getMaxColumnsInOrderBy_mid48.CallInt(this);
			return res;
		}

		public int getMaxColumnsInSelect()
		{
			int res = getMaxColumnsInSelect_mid49.CallInt(this);
			return res;
		}

		public int getMaxColumnsInTable()
		{
			int res = getMaxColumnsInTable_mid50.CallInt(this);
			return res;
		}

		/// <summary>
		/// This reports a limit of the database, not of this wrapper. Nothing on the C# side counts
		/// connections.
		/// </summary>
		public int getMaxConnections()
		{
			int res = getMaxConnections_mid51.CallInt(this);
			return res;
		}

		public int getMaxCursorNameLength()
		{
			int res = getMaxCursorNameLength_mid52.CallInt(this);
			return res;
		}

		public int getMaxIndexLength()
		{
			int res = getMaxIndexLength_mid53.CallInt(this);
			return res;
		}

		public int getMaxProcedureNameLength()
		{
			int res = getMaxProcedureNameLength_mid54.CallInt(this);
			return res;
		}

		public int getMaxRowSize()
		{
			int res = getMaxRowSize_mid55.CallInt(this);
			return res;
		}

		public int getMaxSchemaNameLength()
		{
			int res = getMaxSchemaNameLength_mid56.CallInt(this);
			return res;
		}

		public int getMaxStatementLength()
		{
			int res = getMaxStatementLength_mid57.CallInt(this);
			return res;
		}

		/// <summary>
		/// getMaxStatements counts statements, not characters. Its length counterpart is
		/// getMaxStatementLength just above.
		/// </summary>
		public int getMaxStatements()
		{
			int res = getMaxStatements_mid58.CallInt(this);
			return res;
		}

		public int getMaxTableNameLength()
		{
			int res = getMaxTableNameLength_mid59.CallInt(this);
			return res;
		}

		public int getMaxTablesInSelect()
		{
			int res = getMaxTablesInSelect_mid60.CallInt(this);
			return res;
		}

		public int getMaxUserNameLength()
		{
			int res = getMaxUserNameLength_mid61.CallInt(this);
			return res;
		}

		/// <summary>
		/// Returns the driver's list of function names as one wrapped string, not as an array.
		/// Splitting it is left to the caller.
		/// </summary>
		public java.lang.String getNumericFunctions()
		{
			java.lang.String res =
				new java.lang.String(getNumericFunctions_mid62.CallObject(this));
			return res;
		}

		/// <summary>
		/// Uses the same three-string shape as getExportedKeys, with the arguments going to Java in
		/// order.
		/// </summary>
		public ResultSet getPrimaryKeys(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getPrimaryKeys_mid63.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		/// <summary>
		/// Takes four strings. Its rows use the procedureColumn and procedure nullability codes
		/// declared above.
		/// </summary>
		public ResultSet getProcedureColumns(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getProcedureColumns_mid64.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3));
			return res;
		}

		public java.lang.String getProcedureTerm()
		{
			java.lang.String res =
				new java.lang.String(getProcedureTerm_mid65.CallObject(this));
			return res;
		}

		/// <summary>
		/// Rows from this query carry the procedureResultUnknown, procedureNoResult and
		/// procedureReturnsResult codes.
		/// </summary>
		public ResultSet getProcedures(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getProcedures_mid66.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		/// <summary>
		/// Has the same four-string shape as getColumns but its own method ID, mid67.
		/// </summary>
		public ResultSet getPseudoColumns(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getPseudoColumns_mid67.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3));
			return res;
		}

		/// <summary>
		/// Wraps the result as RowIdLifetime directly rather than through a JNI implementation
		/// type, unlike the interface results above.
		/// </summary>
		public RowIdLifetime getRowIdLifetime()
		{
			RowIdLifetime res =
				new RowIdLifetime(getRowIdLifetime_mid68.CallObject(this));
			return res;
		}

		/// <summary>
		/// Returns one wrapped string, which is not split here, like the function lists.
		/// </summary>
		public java.lang.String getSQLKeywords()
		{
			java.lang.String res =
				new java.lang.String(getSQLKeywords_mid69.CallObject(this));
			return res;
		}

		/// <summary>
		/// Compare the result with sqlStateXOpen and sqlStateSQL. Because sqlStateSQL99 has the
		/// same value, the two cannot be told apart.
		/// </summary>
		public int getSQLStateType()
		{
			int res = getSQLStateType_mid70.CallInt(this);
			return res;
		}

		public java.lang.String getSchemaTerm()
		{
			java.lang.String res =
				new java.lang.String(getSchemaTerm_mid71.CallObject(this));
			return res;
		}

		/// <summary>
		/// This parameterless overload must keep mid72. Pointing it at mid73 would call the
		/// two-string Java overload with no arguments.
		/// </summary>
		public ResultSet getSchemas()
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getSchemas_mid72.CallObject(this));
			return res;
		}

		/// <summary>
		/// Must use mid73, whose descriptor takes the two strings.
		/// </summary>
		public ResultSet getSchemas(java.lang.String arg0,java.lang.String arg1)
		{
			// Both strings are cast to object and passed in order: the first fills the catalog
			// slot and the second the schema pattern.
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getSchemas_mid73.CallObject(this, (object)arg0,(object)arg1));
			return res;
		}

		/// <summary>
		/// The escape string is returned wrapped. A caller building search patterns has to apply it
		/// to names before passing them to the pattern arguments of the catalog queries.
		/// </summary>
		public java.lang.String getSearchStringEscape()
		{
			java.lang.String res =
				new java.lang.String(getSearchStringEscape_mid74.CallObject(this));
			return res;
		}

		public java.lang.String getStringFunctions()
		{
			java.lang.String res =
				new java.lang.String(getStringFunctions_mid75.CallObject(this));
			return res;
		}

		/// <summary>
		/// getSuperTables and getSuperTypes share a descriptor shape but use separate method IDs,
		/// mid76 and mid77.
		/// </summary>
		public ResultSet getSuperTables(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getSuperTables_mid76.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		public ResultSet getSuperTypes(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getSuperTypes_mid77.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		public java.lang.String getSystemFunctions()
		{
			java.lang.String res =
				new java.lang.String(getSystemFunctions_mid78.CallObject(this));
			return res;
		}

		/// <summary>
		/// Takes three strings, one fewer than getColumnPrivileges, because there is no column name
		/// pattern.
		/// </summary>
		public ResultSet getTablePrivileges(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getTablePrivileges_mid79.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		/// <summary>
		/// Takes no arguments. The type names in its rows are the kind of values passed in the
		/// array argument of getTables.
		/// </summary>
		public ResultSet getTableTypes()
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getTableTypes_mid80.CallObject(this));
			return res;
		}

		/// <summary>
		/// getNumericFunctions, getStringFunctions, getSystemFunctions and this method are each a
		/// separate JNI call returning one string.
		/// </summary>
		public java.lang.String getTimeDateFunctions()
		{
			java.lang.String res =
				new java.lang.String(getTimeDateFunctions_mid81.CallObject(this));
			return res;
		}

		/// <summary>
		/// arg3 is the int array of type codes, passed in the descriptor's final "[I" slot.
		/// </summary>
		public ResultSet getUDTs(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,int[] arg3)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getUDTs_mid82.CallObject(this, (object)arg0,(object)arg1,(object)arg2,(object)arg3));
			return res;
		}

		/// <summary>
		/// Returns the name as the driver reports it, wrapped in a new java.lang.String on each
		/// call.
		/// </summary>
		public java.lang.String getUserName()
		{
			java.lang.String res =
				new java.lang.String(getUserName_mid83.CallObject(this));
			return res;
		}

		/// <summary>
		/// Rows from this query use the versionColumn pseudo-column codes declared above.
		/// </summary>
		public ResultSet getVersionColumns(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2)
		{
			ResultSetJNIImpl res =
				new ResultSetJNIImpl(getVersionColumns_mid84.CallObject(this, (object)arg0,(object)arg1,(object)arg2));
			return res;
		}

		/// <summary>
		/// Takes the same result set type int as deletesAreDetected and updatesAreDetected.
		/// </summary>
		public bool insertsAreDetected(int arg0)
		{
			bool res = insertsAreDetected_mid85.CallBoolean(this, arg0);
			return res;
		}

		public bool isCatalogAtStart()
		{
			bool res = isCatalogAtStart_mid86.CallBoolean(this);
			return res;
		}

		public bool nullPlusNonNullIsNull()
		{
			bool res = nullPlusNonNullIsNull_mid87.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The four nullsAreSorted checks are separate Java calls. A caller reads each one it needs
		/// to work out where nulls fall in a sort.
		/// </summary>
		public bool nullsAreSortedAtEnd()
		{
			bool res = nullsAreSortedAtEnd_mid88.CallBoolean(this);
			return res;
		}

		public bool nullsAreSortedAtStart()
		{
			bool res = nullsAreSortedAtStart_mid89.CallBoolean(this);
			return res;
		}

		public bool nullsAreSortedHigh()
		{
			bool res = nullsAreSortedHigh_mid90.CallBoolean(this);
			return res;
		}

		public bool nullsAreSortedLow()
		{
			bool res = nullsAreSortedLow_mid91.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The othersAreVisible checks take a result set type int and ask about changes made by
		/// others. The own checks below ask about the result set's own changes.
		/// </summary>
		public bool othersDeletesAreVisible(int arg0)
		{
			bool res = othersDeletesAreVisible_mid92.CallBoolean(this, arg0);
			return res;
		}

		public bool othersInsertsAreVisible(int arg0)
		{
			bool res = othersInsertsAreVisible_mid93.CallBoolean(this, arg0);
			return res;
		}

		public bool othersUpdatesAreVisible(int arg0)
		{
			bool res = othersUpdatesAreVisible_mid94.CallBoolean(this, arg0);
			return res;
		}

		public bool ownDeletesAreVisible(int arg0)
		{
			bool res = ownDeletesAreVisible_mid95.CallBoolean(this, arg0);
			return res;
		}

		public bool ownInsertsAreVisible(int arg0)
		{
			bool res = ownInsertsAreVisible_mid96.CallBoolean(this, arg0);
			return res;
		}

		public bool ownUpdatesAreVisible(int arg0)
		{
			bool res = ownUpdatesAreVisible_mid97.CallBoolean(this, arg0);
			return res;
		}

		/// <summary>
		/// The six stores checks each make one JNI call. Unquoted and quoted identifiers are
		/// reported separately for each case.
		/// </summary>
		public bool storesLowerCaseIdentifiers()
		{
			bool res = storesLowerCaseIdentifiers_mid98.CallBoolean(this);
			return res;
		}

		public bool storesLowerCaseQuotedIdentifiers()
		{
			bool res = storesLowerCaseQuotedIdentifiers_mid99.CallBoolean(this);
			return res;
		}

		public bool storesMixedCaseIdentifiers()
		{
			bool res = storesMixedCaseIdentifiers_mid100.CallBoolean(this);
			return res;
		}

		public bool storesMixedCaseQuotedIdentifiers()
		{
			bool res = storesMixedCaseQuotedIdentifiers_mid101.CallBoolean(this);
			return res;
		}

		public bool storesUpperCaseIdentifiers()
		{
			bool res = storesUpperCaseIdentifiers_mid102.CallBoolean(this);
			return res;
		}

		public bool storesUpperCaseQuotedIdentifiers()
		{
			bool res = storesUpperCaseQuotedIdentifiers_mid103.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The three ANSI92 checks each forward with no arguments. The wrapper does not derive one
		/// level's answer from another.
		/// </summary>
		public bool supportsANSI92EntryLevelSQL()
		{
			bool res = supportsANSI92EntryLevelSQL_mid104.CallBoolean(this);
			return res;
		}

		public bool supportsANSI92FullSQL()
		{
			bool res = supportsANSI92FullSQL_mid105.CallBoolean(this);
			return res;
		}

		public bool supportsANSI92IntermediateSQL()
		{
			bool res = supportsANSI92IntermediateSQL_mid106.CallBoolean(this);
			return res;
		}

		public bool supportsAlterTableWithAddColumn()
		{
			bool res = supportsAlterTableWithAddColumn_mid107.CallBoolean(this);
			return res;
		}

		public bool supportsAlterTableWithDropColumn()
		{
			bool res = supportsAlterTableWithDropColumn_mid108.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// Asked of the driver on every call. The wrapper keeps no flag for it.
		/// </summary>
		public bool supportsBatchUpdates()
		{
			bool res = supportsBatchUpdates_mid109.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The five supportsCatalogsIn checks each cover one kind of statement. The
		/// supportsSchemasIn checks further down mirror them for schemas.
		/// </summary>
		public bool supportsCatalogsInDataManipulation()
		{
			bool res = supportsCatalogsInDataManipulation_mid110.CallBoolean(this);
			return res;
		}

		public bool supportsCatalogsInIndexDefinitions()
		{
			bool res = supportsCatalogsInIndexDefinitions_mid111.CallBoolean(this);
			return res;
		}

		public bool supportsCatalogsInPrivilegeDefinitions()
		{
			bool res = supportsCatalogsInPrivilegeDefinitions_mid112.CallBoolean(this);
			return res;
		}

		public bool supportsCatalogsInProcedureCalls()
		{
			bool res = supportsCatalogsInProcedureCalls_mid113.CallBoolean(this);
			return res;
		}

		public bool supportsCatalogsInTableDefinitions()
		{
			bool res = supportsCatalogsInTableDefinitions_mid114.CallBoolean(this);
			return res;
		}

		public bool supportsColumnAliasing()
		{
			bool res = supportsColumnAliasing_mid115.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The parameterless overload, bound to mid116.
		/// </summary>
		public bool supportsConvert()
		{
			bool res = supportsConvert_mid116.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The two-int overload, bound to mid117. The ints are the source and target type codes, in
		/// that order.
		/// </summary>
		public bool supportsConvert(int arg0,int arg1)
		{
			// Both ints are passed unboxed next to the receiver, in the order given. For example,
			// supportsConvert(a, b) asks about converting from a to b, never the reverse.
			bool res = supportsConvert_mid117.CallBoolean(this, arg0,arg1);
			return res;
		}

		/// <summary>
		/// The minimum, core and extended grammar checks are separate calls. The wrapper does not
		/// infer one level from another.
		/// </summary>
		public bool supportsCoreSQLGrammar()
		{
			bool res = supportsCoreSQLGrammar_mid118.CallBoolean(this);
			return res;
		}

		public bool supportsCorrelatedSubqueries()
		{
			bool res = supportsCorrelatedSubqueries_mid119.CallBoolean(this);
			return res;
		}

		public bool supportsDataDefinitionAndDataManipulationTransactions()
		{
			bool res = supportsDataDefinitionAndDataManipulationTransactions_mid120.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// This and the method above answer related but separate questions. Deciding how data
		/// definition behaves in a transaction may need both, along with the dataDefinition checks
		/// near the top.
		/// </summary>
		public bool supportsDataManipulationTransactionsOnly()
		{
			bool res = supportsDataManipulationTransactionsOnly_mid121.CallBoolean(this);
			return res;
		}

		public bool supportsDifferentTableCorrelationNames()
		{
			bool res = supportsDifferentTableCorrelationNames_mid122.CallBoolean(this);
			return res;
		}

		public bool supportsExpressionsInOrderBy()
		{
			bool res = supportsExpressionsInOrderBy_mid123.CallBoolean(this);
			return res;
		}

		public bool supportsExtendedSQLGrammar()
		{
			bool res = supportsExtendedSQLGrammar_mid124.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The full, limited and plain outer join checks are three independent calls.
		/// </summary>
		public bool supportsFullOuterJoins()
		{
			bool res = supportsFullOuterJoins_mid125.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// Distinct from generatedKeyAlwaysReturned near the top. Each reaches Java through its own
		/// method ID.
		/// </summary>
		public bool supportsGetGeneratedKeys()
		{
			bool res = supportsGetGeneratedKeys_mid126.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// supportsGroupBy and its two variants below are independent calls. A true here implies
		/// nothing on the C# side about the other two.
		/// </summary>
		public bool supportsGroupBy()
		{
			bool res = supportsGroupBy_mid127.CallBoolean(this);
			return res;
		}

		public bool supportsGroupByBeyondSelect()
		{
			bool res = supportsGroupByBeyondSelect_mid128.CallBoolean(this);
			return res;
		}

		public bool supportsGroupByUnrelated()
		{
			bool res = supportsGroupByUnrelated_mid129.CallBoolean(this);
			return res;
		}

		public bool supportsIntegrityEnhancementFacility()
		{
			bool res = supportsIntegrityEnhancementFacility_mid130.CallBoolean(this);
			return res;
		}

		public bool supportsLikeEscapeClause()
		{
			bool res = supportsLikeEscapeClause_mid131.CallBoolean(this);
			return res;
		}

		public bool supportsLimitedOuterJoins()
		{
			bool res = supportsLimitedOuterJoins_mid132.CallBoolean(this);
			return res;
		}

		public bool supportsMinimumSQLGrammar()
		{
			bool res = supportsMinimumSQLGrammar_mid133.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// A separate question from storesMixedCaseIdentifiers above: one asks about case
		/// sensitivity, the other about how names are stored.
		/// </summary>
		public bool supportsMixedCaseIdentifiers()
		{
			bool res = supportsMixedCaseIdentifiers_mid134.CallBoolean(this);
			return res;
		}

		public bool supportsMixedCaseQuotedIdentifiers()
		{
			bool res = supportsMixedCaseQuotedIdentifiers_mid135.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// supportsMultipleOpenResults and supportsMultipleResultSets have similar names but
		/// separate method IDs, mid136 and mid137, and each method must keep its own.
		/// </summary>
		public bool supportsMultipleOpenResults()
		{
			bool res = supportsMultipleOpenResults_mid136.CallBoolean(this);
			return res;
		}

		public bool supportsMultipleResultSets()
		{
			bool res = supportsMultipleResultSets_mid137.CallBoolean(this);
			return res;
		}

		public bool supportsMultipleTransactions()
		{
			bool res = supportsMultipleTransactions_mid138.CallBoolean(this);
			return res;
		}

		public bool supportsNamedParameters()
		{
			bool res = supportsNamedParameters_mid139.CallBoolean(this);
			return res;
		}

		public bool supportsNonNullableColumns()
		{
			bool res = supportsNonNullableColumns_mid140.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The four open cursor and statement checks answer for commit and rollback separately, and
		/// each is one JNI call.
		/// </summary>
		public bool supportsOpenCursorsAcrossCommit()
		{
			bool res = supportsOpenCursorsAcrossCommit_mid141.CallBoolean(this);
			return res;
		}

		public bool supportsOpenCursorsAcrossRollback()
		{
			bool res = supportsOpenCursorsAcrossRollback_mid142.CallBoolean(this);
			return res;
		}

		public bool supportsOpenStatementsAcrossCommit()
		{
			bool res = supportsOpenStatementsAcrossCommit_mid143.CallBoolean(this);
			return res;
		}

		public bool supportsOpenStatementsAcrossRollback()
		{
			bool res = supportsOpenStatementsAcrossRollback_mid144.CallBoolean(this);
			return res;
		}

		public bool supportsOrderByUnrelated()
		{
			bool res = supportsOrderByUnrelated_mid145.CallBoolean(this);
			return res;
		}

		public bool supportsOuterJoins()
		{
			bool res = supportsOuterJoins_mid146.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The positioned delete and update checks are two separate calls, bound to mid147 and
		/// mid148.
		/// </summary>
		public bool supportsPositionedDelete()
		{
			bool res = supportsPositionedDelete_mid147.CallBoolean(this);
			return res;
		}

		public bool supportsPositionedUpdate()
		{
			bool res = supportsPositionedUpdate_mid148.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The first int is the result set type and the second the concurrency, matching "(II)Z".
		/// Swapping them asks a different question.
		/// </summary>
		public bool supportsResultSetConcurrency(int arg0,int arg1)
		{
			bool res = supportsResultSetConcurrency_mid149.CallBoolean(this, arg0,arg1);
			return res;
		}

		/// <summary>
		/// arg0 is a holdability code, the same kind of value getResultSetHoldability returns.
		/// </summary>
		public bool supportsResultSetHoldability(int arg0)
		{
			bool res = supportsResultSetHoldability_mid150.CallBoolean(this, arg0);
			return res;
		}

		/// <summary>
		/// arg0 is a result set type code, the same kind of value the visibility and detection
		/// checks take.
		/// </summary>
		public bool supportsResultSetType(int arg0)
		{
			bool res = supportsResultSetType_mid151.CallBoolean(this, arg0);
			return res;
		}

		public bool supportsSavepoints()
		{
			bool res = supportsSavepoints_mid152.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The five supportsSchemasIn checks mirror the supportsCatalogsIn group, one per kind of
		/// statement.
		/// </summary>
		public bool supportsSchemasInDataManipulation()
		{
			bool res = supportsSchemasInDataManipulation_mid153.CallBoolean(this);
			return res;
		}

		public bool supportsSchemasInIndexDefinitions()
		{
			bool res = supportsSchemasInIndexDefinitions_mid154.CallBoolean(this);
			return res;
		}

		public bool supportsSchemasInPrivilegeDefinitions()
		{
			bool res = supportsSchemasInPrivilegeDefinitions_mid155.CallBoolean(this);
			return res;
		}

		public bool supportsSchemasInProcedureCalls()
		{
			bool res = supportsSchemasInProcedureCalls_mid156.CallBoolean(this);
			return res;
		}

		public bool supportsSchemasInTableDefinitions()
		{
			bool res = supportsSchemasInTableDefinitions_mid157.CallBoolean(this);
			return res;
		}

		public bool supportsSelectForUpdate()
		{
			bool res = supportsSelectForUpdate_mid158.CallBoolean(this);
			return res;
		}

		public bool supportsStatementPooling()
		{
			bool res = supportsStatementPooling_mid159.CallBoolean(this);
			return res;
		}

		public bool supportsStoredFunctionsUsingCallSyntax()
		{
			bool res = supportsStoredFunctionsUsingCallSyntax_mid160.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// This and supportsStoredFunctionsUsingCallSyntax above are separate calls, and neither is
		/// derived from the other here.
		/// </summary>
		public bool supportsStoredProcedures()
		{
			bool res = supportsStoredProcedures_mid161.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The four subquery checks for comparisons, EXISTS, IN and quantified expressions each
		/// forward on their own.
		/// </summary>
		public bool supportsSubqueriesInComparisons()
		{
			bool res = supportsSubqueriesInComparisons_mid162.CallBoolean(this);
			return res;
		}

		public bool supportsSubqueriesInExists()
		{
			bool res = supportsSubqueriesInExists_mid163.CallBoolean(this);
			return res;
		}

		public bool supportsSubqueriesInIns()
		{
			bool res = supportsSubqueriesInIns_mid164.CallBoolean(this);
			return res;
		}

		public bool supportsSubqueriesInQuantifieds()
		{
			bool res = supportsSubqueriesInQuantifieds_mid165.CallBoolean(this);
			return res;
		}

		public bool supportsTableCorrelationNames()
		{
			bool res = supportsTableCorrelationNames_mid166.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// Takes a Java isolation code, the same kind of value getDefaultTransactionIsolation
		/// returns.
		/// </summary>
		public bool supportsTransactionIsolationLevel(int arg0)
		{
			bool res = supportsTransactionIsolationLevel_mid167.CallBoolean(this, arg0);
			return res;
		}

		public bool supportsTransactions()
		{
			bool res = supportsTransactions_mid168.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// supportsUnion and supportsUnionAll are separate questions, each answered by one JNI
		/// call.
		/// </summary>
		public bool supportsUnion()
		{
			bool res = supportsUnion_mid169.CallBoolean(this);
			return res;
		}

		public bool supportsUnionAll()
		{
			bool res = supportsUnionAll_mid170.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// Completes the detection set with deletesAreDetected and insertsAreDetected, all taking
		/// one result set type int.
		/// </summary>
		public bool updatesAreDetected(int arg0)
		{
			bool res = updatesAreDetected_mid171.CallBoolean(this, arg0);
			return res;
		}

		/// <summary>
		/// usesLocalFilePerTable and usesLocalFiles are separate calls, bound to mid172 and mid173.
		/// </summary>
		public bool usesLocalFilePerTable()
		{
			bool res = usesLocalFilePerTable_mid172.CallBoolean(this);
			return res;
		}

		public bool usesLocalFiles()
		{
			bool res = usesLocalFiles_mid173.CallBoolean(this);
			return res;
		}

		/// <summary>
		/// The result is wrapped as a plain java.lang.Object, whatever class was requested. The
		/// caller must rewrap it to use a specific interface.
		/// </summary>
		public java.lang.Object unwrap(java.lang.Class arg0)
		{
			// Unlike isWrapperFor below, arg0 is cast to object before the call, the same way the
			// string arguments are passed elsewhere.
			java.lang.Object res =
				new java.lang.Object(unwrap_mid174.CallObject(this, (object)arg0));
			return res;
		}

		/// <summary>
		/// Passes the Class wrapper straight to the call without boxing. The answer comes from the
		/// Java object, not from this C# wrapper's own type.
		/// </summary>
		public bool isWrapperFor(java.lang.Class arg0)
		{
			bool res = isWrapperFor_mid175.CallBoolean(this, arg0);
			return res;
		}

	}

}
