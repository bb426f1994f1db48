' Adds weight handling to the decimal column. Editors reuse the decimal number settings and mask,
' with two decimal places for Weight2DP columns and three otherwise. Reading from the API and
' writing to Excel both check the row's UOM value. When UOM is 0 or absent, the configured decimal
' places are used; otherwise the value is parsed plainly or formatted as a whole number.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports log4net

Public Class MXColumnWeight
    Inherits MXColumnDecimal
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumnWeight))
    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As DrifaceTypeEnum, ByVal TranslateColumnName As Boolean)
        MyBase.New(fieldName, drifaceType, TranslateColumnName)


    End Sub

    Private Sub New(ByVal source As MXColumnWeight)
        MyBase.New(source)

    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnWeight(Me)
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        ' The decimal base class gets first choice, and the weight text box is built only when it
        ' returns Nothing.
        Dim item As RepositoryItem = MyBase.createRepositoryItem()
        If item IsNot Nothing Then
            Return item
        End If
        item = New RepositoryItemTextEdit
        SetUiPropertiesWeight(item, m_maxLength, getNumberOfDecimalPlaces())
        item.Name = "Weight"
        Return item
    End Function
    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editor As BaseEdit = MyBase.createEditingControl()
        If editor IsNot Nothing Then
            Return editor
        End If
        editor = New TextEdit
        SetUiPropertiesWeight(editor.Properties, m_maxLength, getNumberOfDecimalPlaces())
        Return editor
    End Function

    Private Shared Sub SetUiPropertiesWeight(ByVal repositoryItem As RepositoryItemTextEdit, ByVal maxLen As Integer, ByVal numDecimalPlaces As Integer)
        MXColumnDecimal.SetUiPropertiesNumber(repositoryItem, maxLen, numDecimalPlaces)
        With repositoryItem
            ' The mask is assigned after SetUiPropertiesNumber, so this mask is the one that stays
            ' on the item.
            .Mask.EditMask = MXColumnDecimal.createEditMask(maxLen, numDecimalPlaces)
        End With
    End Sub


    Public Overrides Function getNumberOfDecimalPlaces() As Integer
        ' For example, a Weight2DP column gives 2 and any other drifaceType gives 3.
        If m_DrifaceType <> DrifaceTypeEnum.Weight2DP Then
            Return 3
        Else
            Return 2
        End If

    End Function

    Public Overrides Function getValueFromMxApi(ByVal apiValue As String, Optional ByRef bAbmlRemoved As Boolean = False, Optional ByVal RowValues As Dictionary(Of String, String) = Nothing) As Object
        bAbmlRemoved = False
        ' An empty API value is read as zero instead of failing to parse.
        If apiValue = "" Then
            apiValue = "0"
        End If
        Dim bGetting3dpWeight As Boolean = True
        ' A missing RowValues or UOM key keeps the decimal-place parse. A UOM value that cannot
        ' convert to Integer throws here.
        If RowValues IsNot Nothing AndAlso RowValues.ContainsKey("UOM") Then

            If CType(RowValues("UOM"), Integer) <> 0 Then

                bGetting3dpWeight = False
            End If
        End If

        'get special for weight from api
        If bGetting3dpWeight Then
            Return ParseDecimal(apiValue, getNumberOfDecimalPlaces())
        End If
        ' A nonzero UOM is parsed as a plain decimal using the database number format.
        Return Decimal.Parse(apiValue, m_DBNumberInfo)

    End Function
    'function to format weight for excel
    Public Overrides Function setValueToExcel(ByVal databaseValue As Object, ByRef record As DataRow) As String

        If databaseValue Is System.DBNull.Value Then
            Return ""
        End If
        ' DBNull has already returned an empty string. The UOM column is found by ShortName,
        ' ignoring case; if there is none, the configured decimal places are used.
        Dim strValue As String
        'find uom column

        Dim uomColumn As MXColumn = (From fields As MXColumn In Table.Columns _
                               Where fields.ShortName.ToUpperInvariant = "UOM" _
                               Select fields).FirstOrDefault


        Try


            Dim value As Decimal = CType(databaseValue, Decimal)
            'need to format a weight value
            Dim formatCode As String
            If Not uomColumn Is Nothing Then

                ' With three places, 12.5 becomes "12.500" when UOM is 0, and 12.4 becomes "12"
                ' for any other UOM.
                If CType(record(uomColumn.ColumnName), Integer) = 0 Then
                    'metric format code
                    formatCode = "f" & getNumberOfDecimalPlaces()
                Else
                    formatCode = "f0"
                End If

            Else
                formatCode = "f" & getNumberOfDecimalPlaces()
            End If

            strValue = value.ToString(formatCode, m_DBCulture)
        Catch ex As Exception
            m_Logger.Error(ex)
            strValue = databaseValue.ToString()
        End Try

        Return strValue

    End Function


End Class
