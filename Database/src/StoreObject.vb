' Represents one STORE table row and supplies the SQL used to read stores. An object is built
' empty, from field values supplied for a new store, or from a data reader positioned on a STORE
' row, and only the reader path sets ID.
Imports System.Data.Common

Public Class StoreObject

    ''' <summary>
    ''' In the queries below, {0} is a placeholder for String.Format.
    ''' </summary>
    Public Const SQL As String = "SELECT * FROM STORE"
    Public Const SQL_BY_ID As String = "SELECT * FROM STORE WHERE ID = {0}"
    ''' <summary>
    ''' Both sides are upper-cased, so the name match ignores case.
    ''' </summary>
    Public Const SQL_BY_NAME As String = "SELECT * FROM STORE WHERE UPPER(NAME) = UPPER('{0}')"
    Public Const SQL_BY_BAND As String = "SELECT * FROM STORE WHERE BAND = {0}"

    Public Sub New()

    End Sub

    Public Sub New(ByVal StoreName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal Tel As String, ByVal Fax As String, Email As String, ByVal Band As Integer, ByVal ContactName As String)
        Me.StoreName = StoreName
        Me.Address1 = Address1
        Me.Address2 = Address2
        Me.Address3 = Address3
        Me.Address4 = Address4
        Me.PostCode = PostCode
        Me.Tel = Tel
        Me.Fax = Fax
        Me.Email = Email
        Me.Band = Band
        Me.ContactName = ContactName
    End Sub

    Public Sub New(ByVal RDR As DbDataReader)
        ' ID, NAME and BAND are read without a DBNull check, so they must not be null; the
        ' remaining columns stay Nothing when null.
        ID = RDR("ID")
        StoreName = RDR("NAME")
        Band = RDR("BAND")
        If Not IsDBNull(RDR("ADDRESS_LINE_1")) Then Address1 = RDR("ADDRESS_LINE_1")
        If Not IsDBNull(RDR("ADDRESS_LINE_2")) Then Address2 = RDR("ADDRESS_LINE_2")
        If Not IsDBNull(RDR("ADDRESS_LINE_3")) Then Address3 = RDR("ADDRESS_LINE_3")
        If Not IsDBNull(RDR("ADDRESS_LINE_4")) Then Address4 = RDR("ADDRESS_LINE_4")
        If Not IsDBNull(RDR("POSTCODE")) Then PostCode = RDR("POSTCODE")
        If Not IsDBNull(RDR("TEL")) Then Tel = RDR("TEL")
        If Not IsDBNull(RDR("FAX")) Then Fax = RDR("FAX")
        If Not IsDBNull(RDR("EMAIL")) Then Email = RDR("EMAIL")
        If Not IsDBNull(RDR("CONTACT_NAME")) Then ContactName = RDR("CONTACT_NAME")
    End Sub

    ''' <summary>
    ''' A value of -1 marks a store not read from the database, since only the reader constructor
    ''' assigns ID.
    ''' </summary>
    Public Property ID As Long = -1
    Public Property StoreName As String
    Public Property Address1 As String
    Public Property Address2 As String
    Public Property Address3 As String
    Public Property Address4 As String
    Public Property PostCode As String
    Public Property Tel As String
    Public Property Fax As String
    Public Property Email As String
    Public Property Band As Integer
    Public Property ContactName As String
    ''' <summary>
    ''' None of the constructors set this, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Public Property BandName As String
    ''' <summary>A store in the default band (0) is the default store.</summary>
    Public ReadOnly Property IsDefault As Boolean
        Get
            Return Band = 0
        End Get
    End Property

End Class
