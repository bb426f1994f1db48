' Builds a DataTable of totals data for one named total and one period, taking column indexes from
' a shared totals configuration XML. The configuration is loaded once, when the class is first
' used, and is shared by every instance; if the file is missing, that first use fails. One
' constructor builds the columns of an empty table from the total's configured field sequence and
' throws if the total is not configured. The other rebuilds a table from a totals file element,
' taking its columns from the first record and adding one row per record. Both name the table
' "{total}-P{period}" and set a translated display name.
Imports log4net
Imports Localisation

''' <summary>Represents totals data in the database</summary>
Public Class TotalsTable : Inherits MXTable

   Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(TotalsTable))

   ''' <summary>
   ''' Loaded once by the shared initializer and read by every instance.
   ''' </summary>
   Private Shared m_TotalTableDefinitions As XDocument = GetTableDefinitions()

   Private m_TotalName As String
   Private m_Period As String

#Region " Creation and Retrieval "

   Private Shared Function GetTableDefinitions() As XDocument
      If System.IO.File.Exists(TotalsFile.TotalsConfigFile) Then
         Return XDocument.Load(TotalsFile.TotalsConfigFile)
      Else
         ' The message is passed through Translate, so the user sees the localised text.
         Throw New ApplicationException(Translate.GetScreenText("Totals definition does not exist. Reinstalling the application may resolve the problem."))
      End If

   End Function

   ''' <summary>Create a new totals table for the given total and period</summary>
   Public Sub New(ByVal TotalName As String, ByVal PeriodName As String)
      ' Total "ProductGroups" with period "1" gives the table name "ProductGroups-P1".
      MyBase.New($"{TotalName}-P{PeriodName}", False)

      ' What does the table look like?
      Dim FieldSequence As XElement = create(TotalName, PeriodName)
      ' Create the table and add the field definition
      addColumnDefinitions(Me, FieldSequence)

   End Sub

   ''' <summary>
   ''' Create a totals table from a table element of a totals file, &lt;table name period&gt; holding
   ''' &lt;record&gt; elements of &lt;field column_name&gt;value&lt;/field&gt;. The columns are those of the
   ''' first record, indexed by the total's field order in the configuration.
   ''' </summary>
   Public Sub New(ByVal TableElement As XElement)
      MyBase.New($"{TableElement.@name}-P{TableElement.@period}", False)
      m_TotalName = TableElement.@name
      m_Period = TableElement.@period
      ' ShortName is the same as the full table name.
      ShortName = TableName
      TableNameTranslated = $"{m_TotalName} - {PeriodString}"

      Dim totalsNS As XNamespace = XNamespace.Get("urn:dormeto:totalconfig")
      ' Unlike create, an unconfigured total here gives Nothing rather than an exception, and
      ' every column then gets the fallback index.
      Dim FieldSequence As XElement = m_TotalTableDefinitions.Elements(totalsNS.GetName("totals_config")).Elements(totalsNS.GetName("totals_field_order")).Elements(totalsNS.GetName("total")).
                                      Where(Function(t) CStr(t.Attribute("name")) = m_TotalName).FirstOrDefault
      Dim Records As List(Of XElement) = TableElement.Elements("record").ToList
      ' A table element with no records leaves a table with no columns and no rows.
      If Records.Count = 0 Then Return
      ' Columns come only from the first record, so fields that appear only in later records get
      ' no column.
      addColumnDefinitions(Me, FieldSequence, Records(0))

      For Each Record As XElement In Records
         Dim Row As DataRow = NewRow()
         For Each Field As XElement In Record.Elements("field")
            ' The column collection returns Nothing for an unknown name, so fields with no
            ' matching column are skipped.
            Dim Col As MXColumn = TryCast(Columns(CStr(Field.Attribute("column_name"))), MXColumn)
            ' Columns a record does not mention keep their default value in the row.
            If Col IsNot Nothing Then Row(Col) = Col.getValueFromXmlFile(Field.Value)
         Next
         Rows.Add(Row)
      Next
   End Sub

   ''' <summary>Create the table</summary>
   Private Function create(ByVal TotalName As String, ByVal PeriodName As String) As XElement

      Dim FieldSequence As XElement
      Dim totalToSearchFor As String = TotalName
      Dim totalsNS As System.Xml.Linq.XNamespace = XNamespace.Get("urn:dormeto:totalconfig")
      Dim elmTotals As XName = totalsNS.GetName("totals_config")
      Dim elmFieldSeq As XName = totalsNS.GetName("totals_field_order")
      Dim elmTotal As XName = totalsNS.GetName("total")
      ' Attributes carry no namespace while elements use the totals namespace, so attribute names
      ' are built from the empty namespace.
      Dim attrNameFromLocal As System.Xml.Linq.XNamespace = ""
      Dim attrName As XName = attrNameFromLocal.GetName("name")
      m_TotalName = TotalName
      m_Period = PeriodName
      ShortName = TableName
      TableNameTranslated = $"{totalToSearchFor} - {PeriodString}"

      FieldSequence = m_TotalTableDefinitions.Elements(elmTotals).Elements(elmFieldSeq).Elements(elmTotal).
                          Where(Function(totals) _
                                   CStr(totals.Attribute(attrName)) = totalToSearchFor).
                          Select(Function(totals) totals).
                          FirstOrDefault
      ' A total that is not in the configuration stops construction, because no columns could be
      ' defined.
      If FieldSequence Is Nothing Then
         Throw New ApplicationException($"Could not find field definitions for total={totalToSearchFor}")
      End If

      Return FieldSequence

   End Function

   ''' <summary>
   ''' Maps each field name in the record to the index of the configured field whose value attribute
   ''' matches it. The record's field elements carry no namespace, while the configuration's field
   ''' elements do.
   ''' </summary>
   Private Shared Sub addColumnDefinitions(ByRef table As DataTable, ByVal FieldSequence As XElement, ByVal Record As XElement)
      Dim columnName As XName
      Dim attrNameFromLocal As XNamespace = ""
      Dim attrColumnName As XName = attrNameFromLocal.GetName("column_name")
      Dim totalsNS As XNamespace = XNamespace.Get("urn:dormeto:totalconfig")
      Dim fieldElement As XName = totalsNS.GetName("field")
      Dim attrFieldValue As XName = attrNameFromLocal.GetName("value")
      Dim attrFieldIndex As XName = attrNameFromLocal.GetName("index")

      columnName = attrNameFromLocal.GetName("field")
      For Each fieldDefinition As XElement In Record.Elements(columnName)
         Dim recName As String = CStr(fieldDefinition.Attribute(attrColumnName))
         Dim FieldIndex As String
         If FieldSequence IsNot Nothing Then
            FieldIndex = FieldSequence.Elements(fieldElement).
                           Where(Function(fields) _
                                    CStr(fields.Attribute(attrFieldValue)) = recName).
                           Select(Function(fields) _
                                     CStr(fields.Attribute(attrFieldIndex))).
                           FirstOrDefault
         Else
            FieldIndex = Nothing
         End If
         ' A record field not listed in the configuration, such as one named "Extra", gets index
         ' 9999 instead of failing.
         If String.IsNullOrEmpty(FieldIndex) Then
            FieldIndex = "9999"
         End If
         table.Columns.Add(TotalsField.Create(recName, CInt(FieldIndex)))
      Next

   End Sub

   ''' <summary>
   ''' Adds one column for every field in the configured sequence, in document order; an index that
   ''' is not numeric makes CInt throw.
   ''' </summary>
   Private Shared Sub addColumnDefinitions(ByRef table As DataTable, ByVal FieldSequence As XElement)
      Dim fieldName As String
      Dim fieldIndex As String
      Dim totalsNS As XNamespace = XNamespace.Get("urn:dormeto:totalconfig")
      Dim fieldElement As XName = totalsNS.GetName("field")
      Dim attrFieldValue As XName = XNamespace.Get("").GetName("value")
      Dim attrFieldIndex As XName = XNamespace.Get("").GetName("index")

      For Each fieldDefinition As XElement In FieldSequence.Elements(fieldElement)
         fieldName = CStr(fieldDefinition.Attribute(attrFieldValue))
         fieldIndex = CStr(fieldDefinition.Attribute(attrFieldIndex))
         table.Columns.Add(TotalsField.Create(fieldName, CInt(fieldIndex)))
      Next

   End Sub

   ''' <summary>Return the period string</summary>
   Private ReadOnly Property PeriodString As String
      Get
         ' With a translation of "Period" and m_Period "1", the result is "Period 1".
         Return $"{Translate.GetScreenText("Period")} {m_Period}"
      End Get
   End Property

   ''' <summary>Return the period name</summary>
   ''' <value>The period name (eg Week1) for the totals data stored in this table</value>
   Public ReadOnly Property Period As String
      Get
         ' Assigning to the property name sets the value that the getter returns.
         Period = m_Period
      End Get
   End Property

   ''' <summary>Return the totals definition name</summary>
   ''' <value>The totals definition name (eg ProductGroups) which identifies the totals definition for this totals data</value>
   Public ReadOnly Property TotalName As String
      Get
         TotalName = m_TotalName
      End Get
   End Property

#End Region

End Class
