' Merges rows into entity records of type T and treats non-key numeric columns as running totals.
' ImportRecord wraps a DataRow in an accessor, getNetworkRow finds the record matching its key for
' the current date or builds a new one, and addRow adds the row's numbers into that record. New
' records are then attached to the network record and to any parent. MergeRecords moves every
' record of one network id onto another network's id in the same way, deleting each source record.
' Both paths share the IPropertyAccessor abstraction, the key-column hooks and the
' reflection-based property list.
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Linq.Expressions
Imports System.Reflection
Imports log4net

Public MustInherit Class DefaultDataProcessor(Of T As {EntityObject, New})
    Inherits DataProcessorBase

    ''' <summary>
    ''' Shared logger that countExistingRows writes its row counts to.
    ''' </summary>
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Cached Type objects compared with Is in addRow and fixLongs to decide how each value is
    ''' combined or narrowed; Nullable(Of X) and X are distinct types, so both forms are kept.
    ''' </summary>
    Private Shared nullableLongType As Type = GetType(Global.System.Nullable(Of Long))
    Private Shared nullableIntType As Type = GetType(Global.System.Nullable(Of Integer))
    Private Shared nullableDecimalType As Type = GetType(Global.System.Nullable(Of Decimal))
    Private Shared longType As Type = GetType(Long)
    Private Shared intType As Type = GetType(Integer)
    Private Shared decimalType As Type = GetType(Decimal)
    ''' <summary>
    ''' Returns True on every completed call, so failures only surface as exceptions. Matching uses
    ''' CurrentDate.Date, so the time part never takes part in the COLLECT_DATE match, and
    ''' checkForExistingRow False makes every call produce a new record.
    ''' </summary>
    Public Overrides Function ImportRecord(ByVal importRow As Data.DataRow, ByVal NetworkRecord As NETWORK, ByVal checkForExistingRow As Boolean) As Object
        Dim dataRow As IPropertyAccessor = New DataRowPropertyAccessor(importRow)
        ' The base version returns Nothing, in which case the parent link below is skipped.
        Dim parentRecord As EntityObject = createParent(importRow)
        Dim newRow As T = getNetworkRow(Of T)(dataRow,
                                              getObjectQuery(Of T)(DB1Context),
                                              CurrentDate.Date, checkForExistingRow)
        ' Adds this row's non-key numbers onto the record, so two imported rows with the same key
        ' on the same day are summed, e.g. 5 then 3 gives 8.
        Me.addRow(newRow, dataRow)

        ' A record created with New TT in getNetworkRow is Detached until it is added here;
        ' records returned by a context query are already tracked and skip this step.
        If newRow.EntityState = Global.System.Data.EntityState.Detached Then
            'add any requested new records to collections and do any post-insert fixup
            getEntityCollection(Of T)(NetworkRecord).Add(newRow)
            If Not parentRecord Is Nothing Then
                getEntityCollection(Of T)(parentRecord).Add(newRow)
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Hook for subclasses to fetch or create the parent entity of an imported row; Nothing means
    ''' the row joins no parent collection.
    ''' </summary>
    Protected Overridable Function createParent(ByVal importRow As DataRow) As EntityObject
        Return Nothing
    End Function

    ''' <summary>
    ''' Merge-time counterpart that reads the parent key from an existing entity; an empty list
    ''' links no parents, and MergeRecords skips Nothing entries.
    ''' </summary>
    Protected Overridable Function createParent(ByVal SourceRow As T) As List(Of EntityObject)
        Return New List(Of EntityObject)
    End Function

    ''' <summary>
    ''' Re-homes every record of network NetworkID onto NetworkRecord.NETID: each one is summed into
    ''' the matching target record, found or new, and is then deleted. Changes are saved every 1000
    ''' records, and this method does not save the remainder itself, so those changes stay pending
    ''' in DB1Context after the loop.
    ''' </summary>
    Public Overrides Function MergeRecords(ByVal NetworkID As Long,
                                           ByVal NetworkRecord As NETWORK) As Boolean

        ' Overridable hooks bracketing the merge; both are empty in this class.
        BeginUpdate()

        Dim LoopCount As Integer = 0
        ' getMergeRowList returns a materialized List, so deleting rows inside the loop does not
        ' disturb the enumeration.
        For Each delRow As T In getMergeRowList(NetworkID)
            Dim rowAccessor As IPropertyAccessor = New EntityObjectPropertyAccessor(delRow)
            Dim parentEntities As List(Of EntityObject) = Me.createParent(delRow)
            ' Uses the same key values as delRow but with NETID replaced by the target id, so
            ' records from both networks that share the other key columns collapse into one.
            Dim newRow As T = getOverallNetworkRow(Of T)(rowAccessor,
                                                         getObjectQuery(Of T)(DB1Context),
                                                         NetworkRecord.NETID)
            addRow(newRow, rowAccessor)

            If newRow.EntityState = Global.System.Data.EntityState.Detached Then
                'add any requested new records to collections and do any post-insert fixup
                getEntityCollection(Of T)(NetworkRecord).Add(newRow)
                For Each parentEntity As EntityObject In parentEntities
                    If Not parentEntity Is Nothing Then
                        getEntityCollection(Of T)(parentEntity).Add(newRow)
                    End If
                Next
            End If

            ' The source record is removed only after its values have been folded into newRow.
            DB1Context.DeleteObject(delRow)
            LoopCount += 1
            ' Batching example: with 2500 source rows, saves happen after rows 1000 and 2000, and
            ' 500 deletions remain unsaved when the loop ends.
            If LoopCount = 1000 Then
                DB1Context.SaveChanges()
                LoopCount = 0
            End If
        Next

        EndUpdate()

        Return True
    End Function

    ''' <summary>
    ''' Loads every T record whose NETID equals NetworkID into memory through an Entity SQL filter.
    ''' </summary>
    Protected Function getMergeRowList(ByVal NetworkID As Long) As List(Of T)
        Dim params As New List(Of ObjectParameter)
        params.Add(New ObjectParameter("netid", NetworkID))

        Dim oq As ObjectQuery(Of T) = getObjectQuery(Of T)(DB1Context)
        Return oq.Where("it.NETID = @netid", params.ToArray).ToList

    End Function

    Public Overrides Function AddOrUpdateParent(ByVal ID As List(Of String), ByVal DESC As String) As Object
        Return Nothing
    End Function

    ''' <summary>
    ''' Counts T records for one network and collect date, giving 0 when none exist, and logs the
    ''' count at info level before returning it.
    ''' </summary>
    Protected Overrides Function countExistingRows(ByVal NetworkID As Integer, ByVal collectDate As Date) As Integer
        Dim count As Integer
        Dim params As New List(Of ObjectParameter)
        params.Add(New ObjectParameter("netid", NetworkID))
        params.Add(New ObjectParameter("collect_date", collectDate))

        Dim oq As ObjectQuery(Of T) = getObjectQuery(Of T)(DB1Context)
        count = oq.Where("it.NETID = @netid AND it.COLLECT_DATE = @collect_date", params.ToArray).Count
        m_Logger.InfoFormat("Total table={0} has {1} rows for networkid={2} collect_date={3}", TableName, count, NetworkID, collectDate)
        Return count

    End Function

    ''' <summary>
    ''' Pairs a property with its EdmScalarPropertyAttribute so getPropertyList can test
    ''' EntityKeyProperty.
    ''' </summary>
    Private Class attrInfo
        Public [Property] As PropertyInfo
        Public Attribute As EdmScalarPropertyAttribute
    End Class

    ''' <summary>
    ''' Returns the scalar EDM properties of ty that are entity-key members when key is True, or the
    ''' non-key ones when key is False. Properties without exactly one EdmScalarPropertyAttribute,
    ''' such as navigation properties, never appear in either list.
    ''' </summary>
    Protected Shared Function getPropertyList(ty As Type, key As Boolean) As List(Of PropertyInfo)
        Dim propInfo = From p In ty.GetProperties
                       Let attr = p.GetCustomAttributes(GetType(EdmScalarPropertyAttribute), True)
                       Where attr.Length = 1
                       Select New attrInfo With {.Property = p, .Attribute = TryCast(attr.First, EdmScalarPropertyAttribute)}

        Dim result As New List(Of PropertyInfo)

        For Each pr In propInfo
            If pr.Attribute.EntityKeyProperty Then
                If key Then result.Add(pr.Property)
            Else
                If Not key Then result.Add(pr.Property)
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Uniform by-name access to either an imported DataRow or an existing entity, which lets
    ''' addRow and the lookup methods serve both import and merge.
    ''' </summary>
    Protected Interface IPropertyAccessor
        Function HasProperty(ByVal name As String) As Boolean
        Function GetProperty(ByVal name As String) As Object
        Sub SetProperty(ByVal name As String,
                        ByVal value As Object)
        Function GetDefaultValue(ByVal name As String) As Object
    End Interface

    ''' <summary>
    ''' DataRow-backed accessor used by ImportRecord; null cells come back as DBNull.Value, which
    ''' callers turn into Nothing or replace with the column default.
    ''' </summary>
    Protected Class DataRowPropertyAccessor
        Implements IPropertyAccessor

        Private m_row As DataRow
        Public Sub New(ByVal dataRow As DataRow)
            m_row = dataRow
        End Sub
        Public Function GetProperty(ByVal name As String) As Object Implements IPropertyAccessor.GetProperty
            Return m_row(name)
        End Function

        Public Sub SetProperty(ByVal name As String,
                               ByVal value As Object) Implements IPropertyAccessor.SetProperty
            m_row(name) = value
        End Sub

        Public Function HasProperty(ByVal name As String) As Boolean Implements IPropertyAccessor.HasProperty
            Return m_row.Table.Columns.Contains(name)
        End Function

        Public Function GetDefaultValue(ByVal name As String) As Object Implements IPropertyAccessor.GetDefaultValue
            ' The column's DefaultValue, which is DBNull.Value unless the table defines a default.
            Return m_row.Table.Columns(name).DefaultValue
        End Function
    End Class

    ''' <summary>
    ''' Reflection-backed accessor over an entity, used by MergeRecords; an unknown name throws
    ''' ApplicationException instead of returning Nothing.
    ''' </summary>
    Protected Class EntityObjectPropertyAccessor
        Implements IPropertyAccessor

        Private m_entityObject As EntityObject
        Private ty As Type

        Public Sub New(ByVal entityObject As EntityObject)
            m_entityObject = entityObject
            ty = entityObject.GetType
        End Sub

        Public Function GetProperty(ByVal name As String) As Object Implements IPropertyAccessor.GetProperty
            Dim fieldInfo As PropertyInfo = ty.GetProperty(name)

            If fieldInfo Is Nothing Then
                Throw New ApplicationException("Type " & ty.FullName & " does not have property '" & name & "'")
            Else
                Return fieldInfo.GetValue(m_entityObject, Nothing)
            End If
        End Function

        Public Sub SetProperty(ByVal name As String,
                               ByVal value As Object) Implements IPropertyAccessor.SetProperty
            Dim fieldInfo As PropertyInfo = ty.GetProperty(name)

            If fieldInfo Is Nothing Then
                Throw New ApplicationException("Type " & ty.FullName & " does not have property '" & name & "'")
            Else
                fieldInfo.SetValue(m_entityObject, value, Nothing)
            End If
        End Sub

        Public Function HasProperty(ByVal name As String) As Boolean Implements IPropertyAccessor.HasProperty
            Return Not ty.GetProperty(name) Is Nothing
        End Function

        Public Function GetDefaultValue(ByVal name As String) As Object Implements IPropertyAccessor.GetDefaultValue
            ' Because this throws, the accessor works with getOverallNetworkRow and addRow, which
            ' never call it; getNetworkRow would reach it for any null key value.
            Throw New NotImplementedException("Get DefaultValue in EntityObjectPropertyAccessor is not implemented")
        End Function
    End Class

    ''' <summary>
    ''' Folds a source row into entityRow property by property, skipping entity-key properties and
    ''' any column the source lacks. Decimal, Long and Integer properties accumulate: the existing
    ''' value plus the incoming value, with a Nothing total counting as 0 (Nothing + 7 gives 7, 7 +
    ''' 5 gives 12). A Nothing incoming value leaves the total unchanged. Columns named by
    ''' isCopiedColumn, and all other types, are overwritten, which can set them to Nothing.
    ''' </summary>
    Protected Sub addRow(ByVal entityRow As EntityObject,
                         ByVal newRow As IPropertyAccessor)
        Dim props As List(Of PropertyInfo) = getPropertyList(entityRow.GetType, False)

        For Each prop As PropertyInfo In props
            If newRow.HasProperty(prop.Name) Then
                Dim newValue As Object = newRow.GetProperty(prop.Name)

                'check for dba values
                If IsDBNull(newValue) Then
                    ' DBNull from a DataRow is normalized so the numeric branches treat it as an
                    ' absent value.
                    newValue = Nothing
                End If

                ' Checked first so that a copied numeric column is overwritten instead of summed.
                If isCopiedColumn(prop.Name) Then
                    prop.SetValue(entityRow, fixLongs(prop, newValue), Nothing)
                ElseIf prop.PropertyType Is nullableDecimalType OrElse prop.PropertyType Is decimalType Then
                    If Not newValue Is Nothing Then
                        ' A total that is still Nothing counts as 0. The sum is boxed back into
                        ' the property whether or not the property type is nullable.
                        prop.SetValue(entityRow, CType(prop.GetValue(entityRow, Nothing), Decimal?).GetValueOrDefault() + CDec(newValue), Nothing)
                    End If
                ElseIf prop.PropertyType Is nullableLongType OrElse prop.PropertyType Is longType Then
                    If Not newValue Is Nothing Then
                        prop.SetValue(entityRow, CType(prop.GetValue(entityRow, Nothing), Long?).GetValueOrDefault() + CLng(newValue), Nothing)
                    End If
                ElseIf prop.PropertyType Is nullableIntType OrElse prop.PropertyType Is intType Then
                    If Not newValue Is Nothing Then
                        ' The conversion and the addition both throw OverflowException when the
                        ' result leaves Integer range, e.g. 2147483000 + 1000.
                        prop.SetValue(entityRow, CType(prop.GetValue(entityRow, Nothing), Integer?).GetValueOrDefault() + CInt(newValue), Nothing)
                    End If
                Else
                    prop.SetValue(entityRow, fixLongs(prop, newValue), Nothing)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Narrows a Long value to Integer when the target property is Integer or Integer?, because
    ''' PropertyInfo.SetValue does not convert boxed numbers; e.g. a boxed Long 42 becomes Integer
    ''' 42. CInt throws OverflowException outside Int32 range. DBNull becomes Nothing, and Nothing
    ''' passes through unchanged.
    ''' </summary>
    Private Function fixLongs(prop As PropertyInfo, newValue As Object) As Object
        If newValue Is Nothing Then
            Return newValue
        End If

        If newValue.GetType Is nullableLongType Then
            If prop.PropertyType Is nullableIntType Then
                newValue = CType(newValue, Global.System.Nullable(Of Int32))
            ElseIf prop.PropertyType Is intType Then
                newValue = CInt(newValue)
            End If
        ElseIf newValue.GetType Is longType Then
            If prop.PropertyType Is nullableIntType OrElse prop.PropertyType Is intType Then
                newValue = CInt(newValue)
            End If
        End If

        If IsDBNull(newValue) Then
            newValue = Nothing
        End If

        Return newValue
    End Function

    ''' <summary>
    ''' Subclasses return True for numeric columns that addRow should overwrite instead of sum.
    ''' </summary>
    Protected Overridable Function isCopiedColumn(ByVal name As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Key properties to leave out of the existing-record match; Nothing here, together with
    ''' Nothing from additionalKeyColumns, selects the entity-key lookup instead of a query.
    ''' </summary>
    Protected Overridable Function excludedKeyColumns() As List(Of String)
        Return Nothing
    End Function

    ''' <summary>
    ''' Extra non-key columns to add to the match; any non-Nothing list from either hook, even an
    ''' empty one, switches the lookups to an Entity SQL query.
    ''' </summary>
    Protected Overridable Function additionalKeyColumns() As List(Of String)
        Return Nothing
    End Function

    ''' <summary>
    ''' Finds the merge target: the source's key with NETID set to NetworkID, looked up by entity
    ''' key when neither hook returns a list and by query otherwise. If nothing matches, a new
    ''' Detached TT is returned with key properties copied from the source and NETID set, while
    ''' non-key values are left for addRow.
    ''' </summary>
    Protected Function getOverallNetworkRow(Of TT As {EntityObject, New})(ByVal newRow As IPropertyAccessor,
                                                                          ByVal query As ObjectQuery(Of TT),
                                                                          ByVal NetworkID As Integer) As TT
        Dim props As List(Of PropertyInfo) = getPropertyList(GetType(TT), True)
        Dim newRecord As TT = Nothing
        Dim excludeCols As List(Of String) = excludedKeyColumns()
        Dim addCols As List(Of String) = additionalKeyColumns()
        If excludeCols Is Nothing AndAlso addCols Is Nothing Then
            Dim keyVals As New List(Of EntityKeyMember)

            'add default NETID as primary key
            keyVals.Add(New EntityKeyMember("NETID", NetworkID))

            For Each prop As PropertyInfo In props
                If prop.Name <> "NETID" Then
                    keyVals.Add(New EntityKeyMember(prop.Name,
                                                    newRow.GetProperty(prop.Name)))
                End If
            Next

            newRecord = Me.getEntityByKey(Of TT)(keyVals)
        Else
            ' For key properties NETID, COLLECT_DATE and A, with A excluded and B added, the query
            ' becomes it.NETID = @netid AND it.COLLECT_DATE = @collect_date AND it.B = @b, each
            ' parameter named after its lowercased column.
            Dim qstring As String = "it.NETID = @netid"
            Dim params As New List(Of ObjectParameter)
            params.Add(New ObjectParameter("netid", NetworkID))

            For Each prop As PropertyInfo In props
                If prop.Name <> "NETID" Then
                    If excludeCols Is Nothing OrElse Not excludeCols.Contains(prop.Name) Then
                        qstring &= String.Format(" AND it.{0} = @{1} ", prop.Name, prop.Name.ToLowerInvariant)
                        params.Add(New ObjectParameter(prop.Name.ToLowerInvariant, newRow.GetProperty(prop.Name)))
                    End If
                End If
            Next
            If Not addCols Is Nothing Then
                For Each prop As String In addCols
                    qstring &= String.Format(" AND it.{0} = @{1} ", prop, prop.ToLowerInvariant)
                    params.Add(New ObjectParameter(prop.ToLowerInvariant, newRow.GetProperty(prop)))
                Next
            End If
            ' FirstOrDefault returns Nothing when no record matches, which falls through to
            ' creating one; if several records match, the first one returned is used.
            newRecord = query.Where(qstring, params.ToArray).FirstOrDefault
        End If

        If Not newRecord Is Nothing Then
            'or found a valid record.  Return it.
            Return newRecord
        End If

        'No valid record found, start a new one.
        Dim newNetRec As New TT

        For Each prop As PropertyInfo In props
            If prop.Name = "NETID" Then
                prop.SetValue(newNetRec, NetworkID, Nothing)
            Else
                Dim val As Object = newRow.GetProperty(prop.Name)
                prop.SetValue(newNetRec, val, Nothing)
            End If
        Next

        Return newNetRec

    End Function

    ''' <summary>
    ''' Import-time counterpart of getOverallNetworkRow, keyed on COLLECT_DATE = collectDate instead
    ''' of NETID. Key values that are null in the row are replaced by the column default and
    ''' narrowed by fixLongs before matching. When checkForExistingRow is False, no lookup happens
    ''' and a new record is always returned.
    ''' </summary>
    Protected Function getNetworkRow(Of TT As {EntityObject, New})(ByVal newRow As IPropertyAccessor,
                                                                    ByVal query As ObjectQuery(Of TT),
                                                                    ByVal collectDate As Date,
                                                                    ByVal checkForExistingRow As Boolean) As TT
        Dim props As List(Of PropertyInfo) = getPropertyList(GetType(TT), True)
        If checkForExistingRow Then
            Dim excludeCols As List(Of String) = excludedKeyColumns()
            Dim addCols As List(Of String) = additionalKeyColumns()
            Dim newRecord As TT = Nothing
            If excludeCols Is Nothing AndAlso addCols Is Nothing Then
                Dim keyVals As New List(Of EntityKeyMember)

                'add default COLLECT_DATE as primary key
                keyVals.Add(New EntityKeyMember("COLLECT_DATE", collectDate))

                For Each prop As PropertyInfo In props
                    If prop.Name <> "COLLECT_DATE" Then
                        Dim newObject As Object = newRow.GetProperty(prop.Name)
                        If newObject Is Nothing OrElse IsDBNull(newObject) Then
                            newObject = newRow.GetDefaultValue(prop.Name)
                        End If
                        keyVals.Add(New EntityKeyMember(prop.Name,
                                                        fixLongs(prop, newObject)))
                    End If
                Next

                newRecord = Me.getEntityByKey(Of TT)(keyVals)
            Else
                Dim qstring As String = "it.COLLECT_DATE = @collect_date"
                Dim params As New List(Of ObjectParameter)
                params.Add(New ObjectParameter("collect_date", collectDate))

                For Each prop As PropertyInfo In props
                    If prop.Name <> "COLLECT_DATE" Then
                        If excludeCols Is Nothing OrElse Not excludeCols.Contains(prop.Name) Then
                            qstring &= String.Format(" AND it.{0} = @{1} ", prop.Name, prop.Name.ToLowerInvariant)
                            Dim newObject As Object = newRow.GetProperty(prop.Name)
                            If newObject Is Nothing OrElse IsDBNull(newObject) Then
                                newObject = newRow.GetDefaultValue(prop.Name)
                            End If
                            params.Add(New ObjectParameter(prop.Name.ToLowerInvariant,
                                                           fixLongs(prop, newObject)))
                        End If
                    End If
                Next
                If Not addCols Is Nothing Then
                    For Each prop As String In addCols
                        qstring &= String.Format(" AND it.{0} = @{1} ", prop, prop.ToLowerInvariant)
                        ' Additional columns are passed as read, without the default substitution
                        ' or fixLongs narrowing applied to key properties above.
                        params.Add(New ObjectParameter(prop.ToLowerInvariant, newRow.GetProperty(prop)))
                    Next
                End If
                ' As in the merge lookup, Nothing here leads to a new record and multiple matches
                ' yield the first one returned.
                newRecord = query.Where(qstring, params.ToArray).FirstOrDefault
            End If
            If Not newRecord Is Nothing Then
                'or found a valid record.  Return it.
                Return newRecord
            End If
        End If
        'No valid record found, start a new one.
        Dim newNetRec As New TT

        For Each prop As PropertyInfo In props
            If prop.Name = "COLLECT_DATE" Then
                prop.SetValue(newNetRec, collectDate, Nothing)
            Else
                Dim val As Object = newRow.GetProperty(prop.Name)
                If val Is Nothing OrElse IsDBNull(val) Then
                    val = newRow.GetDefaultValue(prop.Name)
                End If
                If prop.Name = "MID" Then
                    ' MID is forced to Integer; a DBNull becomes Nothing in fixLongs and CInt of
                    ' Nothing yields 0, so a null MID with no column default is stored as 0.
                    prop.SetValue(newNetRec, CInt(fixLongs(prop, val)), Nothing)
                Else
                    prop.SetValue(newNetRec, fixLongs(prop, val), Nothing)
                End If
            End If
        Next

        Return newNetRec

    End Function

    ''' <summary>
    ''' Empty hooks that MergeRecords calls at its start and end, for subclasses to override.
    ''' </summary>
    Protected Overridable Sub BeginUpdate()
    End Sub

    Protected Overridable Sub EndUpdate()
    End Sub

End Class
