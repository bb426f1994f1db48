' Loads one printer definition from an XML file, holds it for editing and writes it back. The
' constructor reads the string attributes and numeric child elements of the PRINTER root into
' private fields. Numeric fields are stored in hundredths: the public properties divide by 100 on
' read and multiply by 100 on write. BeginEdit, CancelEdit and EndEdit implement IEditableObject
' by snapshotting every field except the filename into BackupData, and IsEdited compares the
' fields against that snapshot. Save writes the full file layout, while ToXElement builds a
' smaller element holding only the numeric values.
Imports System.ComponentModel
Imports System.Xml.Linq
Imports System.Text.RegularExpressions
Imports System.IO

Public Class PrinterItem
  Implements IEditableObject

    ''' <summary>
    ''' Holds the full path given to the loading constructor; the Filename setter replaces it with a
    ''' stripped bare name.
    ''' </summary>
    Private m_Filename As String
    Private m_Type As String
    Private m_Pseudonym As String
    Private m_Scale As String
    Private m_Renderer As String

    ''' <summary>
    ''' Dead-space values for the PNPA and PSNPA types, in hundredths, read as whole numbers but
    ''' held as Single.
    ''' </summary>
    Private m_DEADSPACE1 As Single
    Private m_DEADSPACE2 As Single
    ''' <summary>
    ''' Numeric printer values, kept in hundredths of what the matching properties expose and
    ''' written to XML as stored.
    ''' </summary>
    Private m_CW As Single
    Private m_PW As Single
    Private m_PDCDL As Single
    Private m_PDCDR As Single
    Private m_XX As Single
    Private m_MLFH As Single
    Private m_HD90 As Single
    Private m_ZZ As Single

    ''' <summary>
    ''' Set between BeginEdit and EndEdit or CancelEdit; it stops a second BeginEdit from
    ''' overwriting the first snapshot.
    ''' </summary>
    Private InTxn As Boolean = False
    ''' <summary>
    ''' Snapshot of field values keyed by field name; only BeginEdit fills it, and it persists after
    ''' the edit ends.
    ''' </summary>
    Private BackupData As Dictionary(Of String, Object) = New Dictionary(Of String, Object)

    Public Sub New()

    End Sub

    ''' <summary>
    ''' XDocument.Load throws if the file is missing or not well-formed; each value absent from the
    ''' file leaves its field Nothing or 0.
    ''' </summary>
    Public Sub New(ByVal Filename As String)
        m_Filename = Filename

        Dim doc As XDocument = XDocument.Load(Filename)

        ' Declare name local variables and initialise them with XML namespace
        Dim ns As XNamespace = XNamespace.Get("")
        Dim name_PRINTER As XName = ns.GetName("PRINTER")

        Dim attribute_type As XName = ns.GetName("type")
        Dim attribute_pseudonym As XName = ns.GetName("pseudonym")
        Dim attribute_scale As XName = ns.GetName("scale")
        Dim attribute_renderer As XName = ns.GetName("renderer")

        Dim attribute_CW As XName = ns.GetName("CW")
        Dim attribute_PW As XName = ns.GetName("PW")
        Dim attribute_PDCDL As XName = ns.GetName("PDCDL")
        Dim attribute_PDCDR As XName = ns.GetName("PDCDR")
        Dim attribute_XX As XName = ns.GetName("XX")
        Dim attribute_MLFH As XName = ns.GetName("MLFH")
        Dim attribute_HD90 As XName = ns.GetName("HD90")
        Dim attribute_ZZ As XName = ns.GetName("ZZ")

        ' FirstOrDefault gives Nothing when the attribute is absent, and the string conversion
        ' keeps it Nothing, so Save later omits that attribute.
        m_Type = CStr(doc.Elements(name_PRINTER).Attributes(attribute_type).FirstOrDefault())
        m_Pseudonym = CStr(doc.Elements(name_PRINTER).Attributes(attribute_pseudonym).FirstOrDefault())
        m_Scale = CStr(doc.Elements(name_PRINTER).Attributes(attribute_scale).FirstOrDefault())
        m_Renderer = CStr(doc.Elements(name_PRINTER).Attributes(attribute_renderer).FirstOrDefault())

        ' Takes the text of the first DEADSPACE child whose type attribute is PNPA; with none,
        ' Convert.ToInt32 receives Nothing and returns 0, while non-integer text such as 12.5
        ' throws FormatException.
        m_DEADSPACE1 = Convert.ToInt32((From deadspace In doc.Elements(name_PRINTER).Elements(ns.GetName("DEADSPACE"))
                                        Where CStr(deadspace.Attribute(attribute_type)) = "PNPA"
                                        Select deadspace.Value).FirstOrDefault())

        m_DEADSPACE2 = Convert.ToInt32((From deadspace In doc.Elements(name_PRINTER).Elements(ns.GetName("DEADSPACE"))
                                        Where CStr(deadspace.Attribute(attribute_type)) = "PSNPA"
                                        Select deadspace.Value).FirstOrDefault())

        ' A missing element converts to a Single? of Nothing, which GetValueOrDefault turns into 0,
        ' so a missing element reads as 0.
        m_CW = CType(doc.Elements(name_PRINTER).Elements(attribute_CW).FirstOrDefault(), Single?).GetValueOrDefault()
        m_PW = CType(doc.Elements(name_PRINTER).Elements(attribute_PW).FirstOrDefault(), Single?).GetValueOrDefault()
        m_PDCDL = CType(doc.Elements(name_PRINTER).Elements(attribute_PDCDL).FirstOrDefault(), Single?).GetValueOrDefault()
        m_PDCDR = CType(doc.Elements(name_PRINTER).Elements(attribute_PDCDR).FirstOrDefault(), Single?).GetValueOrDefault()
        m_XX = CType(doc.Elements(name_PRINTER).Elements(attribute_XX).FirstOrDefault(), Single?).GetValueOrDefault()
        m_MLFH = CType(doc.Elements(name_PRINTER).Elements(attribute_MLFH).FirstOrDefault(), Single?).GetValueOrDefault()
        m_HD90 = CType(doc.Elements(name_PRINTER).Elements(attribute_HD90).FirstOrDefault(), Single?).GetValueOrDefault()
        m_ZZ = CType(doc.Elements(name_PRINTER).Elements(attribute_ZZ).FirstOrDefault(), Single?).GetValueOrDefault()

    End Sub

    ''' <summary>
    ''' Records the current values once per edit; nested calls are ignored while InTxn is set, so
    ''' CancelEdit returns to the state at the first call.
    ''' </summary>
    Public Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
        If InTxn Then Exit Sub
        BackupData("m_Type") = m_Type
        BackupData("m_Pseudonym") = m_Pseudonym
        BackupData("m_Scale") = m_Scale
        BackupData("m_Renderer") = m_Renderer

        BackupData("m_DEADSPACE1") = m_DEADSPACE1
        BackupData("m_DEADSPACE2") = m_DEADSPACE2
        BackupData("m_CW") = m_CW
        BackupData("m_PW") = m_PW
        BackupData("m_PDCDL") = m_PDCDL
        BackupData("m_PDCDR") = m_PDCDR
        BackupData("m_XX") = m_XX
        BackupData("m_MLFH") = m_MLFH
        BackupData("m_HD90") = m_HD90
        BackupData("m_ZZ") = m_ZZ
        InTxn = True
    End Sub


    ''' <summary>
    ''' Restores every field from the snapshot; it does nothing when no edit is open, so a second
    ''' CancelEdit, or one after EndEdit, keeps the current values.
    ''' </summary>
    Public Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit
        If Not InTxn Then Exit Sub
        m_Type = BackupData("m_Type")
        m_Pseudonym = BackupData("m_Pseudonym")
        m_Scale = BackupData("m_Scale")
        m_Renderer = BackupData("m_Renderer")

        m_DEADSPACE1 = BackupData("m_DEADSPACE1")
        m_DEADSPACE2 = BackupData("m_DEADSPACE2")
        m_CW = BackupData("m_CW")
        m_PW = BackupData("m_PW")
        m_PDCDL = BackupData("m_PDCDL")
        m_PDCDR = BackupData("m_PDCDR")
        m_XX = BackupData("m_XX")
        m_MLFH = BackupData("m_MLFH")
        m_HD90 = BackupData("m_HD90")
        m_ZZ = BackupData("m_ZZ")
        InTxn = False
    End Sub


    ''' <summary>
    ''' Accepts the changes by closing the edit; the snapshot stays, so IsEdited still compares
    ''' against the values from the last BeginEdit.
    ''' </summary>
    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        If InTxn Then
            InTxn = False
        End If
    End Sub

    ''' <summary>
    ''' Needs a prior BeginEdit, since the snapshot keys do not exist before it. Or evaluates every
    ''' comparison; the result is True when any field differs, otherwise the function ends without
    ''' Return and yields False.
    ''' </summary>
    Public Function IsEdited() As Boolean
        If BackupData("m_Type") <> m_Type Or
           BackupData("m_Pseudonym") <> m_Pseudonym Or
           BackupData("m_Scale") <> m_Scale Or
           BackupData("m_Renderer") <> m_Renderer Or
           BackupData("m_DEADSPACE1") <> m_DEADSPACE1 Or
           BackupData("m_DEADSPACE2") <> m_DEADSPACE2 Or
           BackupData("m_CW") <> m_CW Or
           BackupData("m_PW") <> m_PW Or
           BackupData("m_PDCDL") <> m_PDCDL Or
           BackupData("m_PDCDR") <> m_PDCDR Or
           BackupData("m_XX") <> m_XX Or
           BackupData("m_MLFH") <> m_MLFH Or
           BackupData("m_HD90") <> m_HD90 Or
           BackupData("m_ZZ") <> m_ZZ Then
            Return True
        End If
    End Function

    Public Function IsValid() As Boolean
        ' An empty or Nothing pseudonym compares equal to "" in VB, so the function falls through
        ' and returns False.
        If m_Pseudonym <> "" Then Return True
    End Function

    ''' <summary>
    ''' Writes a complete printer file to Filename, which need not be the file it was loaded from;
    ''' string fields that are Nothing get no attribute, because XElement.Add ignores Nothing.
    ''' </summary>
    Public Sub Save(ByVal Filename As String)

        ' Declare name local variables and initialise them with XML namespace
        Dim ns As XNamespace = XNamespace.Get("")
        Dim name_PRINTER As XName = ns.GetName("PRINTER")

        Dim attribute_type As XName = ns.GetName("type")
        Dim attribute_pseudonym As XName = ns.GetName("pseudonym")
        Dim attribute_scale As XName = ns.GetName("scale")
        Dim attribute_renderer As XName = ns.GetName("renderer")


        ' Namespace containing xsi:noNamespaceSchemaLocation
        Dim xmlns As XNamespace = XNamespace.Get("http://www.w3.org/2000/xmlns/")
        ' A name in the xmlns namespace produces a namespace declaration, so this attribute binds
        ' the prefix xsi, and the schema-location attribute below serializes as
        ' xsi:noNamespaceSchemaLocation.
        Dim xsi_NONAMESPACESCHEMALOCATION As XName = xmlns.GetName("xsi")

        ' Namespace containing noNamespaceSchemaLocation
        Dim xsiName As XNamespace = XNamespace.Get("http://www.w3.org/2001/XMLSchema-instance")
        Dim NONAMESPACESCHEMALOCATION As XName = xsiName.GetName("noNamespaceSchemaLocation")

        Dim name_DEADSPACENAME As XName = ns.GetName("DEADSPACE")
        ' DEADSPACE elements reuse the type attribute name, which is what the Where filter in the
        ' loading constructor matches on.
        Dim name_DEADSPACETYPE As XName = attribute_type

        Dim attribute_CW As XName = ns.GetName("CW")
        Dim attribute_PW As XName = ns.GetName("PW")
        Dim attribute_PDCDL As XName = ns.GetName("PDCDL")
        Dim attribute_PDCDR As XName = ns.GetName("PDCDR")
        Dim attribute_XX As XName = ns.GetName("XX")
        Dim attribute_ZZ As XName = ns.GetName("ZZ")
        Dim attribute_MLFH As XName = ns.GetName("MLFH")
        Dim attribute_HD90 As XName = ns.GetName("HD90")

        Try
            Dim xmlData = New XDocument(New XDeclaration("1.0", "UTF-8", Nothing))

            With xmlData
                Dim Xml = New XElement(name_PRINTER)
                Xml.Add(If(m_Type Is Nothing, Nothing, New XAttribute(attribute_type, m_Type)))
                Xml.Add(If(m_Pseudonym Is Nothing, Nothing, New XAttribute(attribute_pseudonym, m_Pseudonym)))
                Xml.Add(If(m_Scale Is Nothing, Nothing, New XAttribute(attribute_scale, m_Scale)))
                Xml.Add(If(m_Renderer Is Nothing, Nothing, New XAttribute(attribute_renderer, m_Renderer)))
                Xml.Add(New XAttribute(xsi_NONAMESPACESCHEMALOCATION, "http://www.w3.org/2001/XMLSchema-instance"))
                Xml.Add(New XAttribute(NONAMESPACESCHEMALOCATION, "Printer.xsd"))
                ' Values stay in hundredths; for example, Deadspace1 set to 1.5 is stored and
                ' written as 150.
                Xml.Add(New XElement(name_DEADSPACENAME, New XAttribute(name_DEADSPACETYPE, "PNPA"), m_DEADSPACE1))
                Xml.Add(New XElement(name_DEADSPACENAME, New XAttribute(name_DEADSPACETYPE, "PSNPA"), m_DEADSPACE2))
                ' The constructor finds children by name, so reordering these elements does not
                ' change what it reads back.
                Xml.Add(New XElement(attribute_CW, m_CW))
                Xml.Add(New XElement(attribute_PW, m_PW))
                Xml.Add(New XElement(attribute_PDCDL, m_PDCDL))
                Xml.Add(New XElement(attribute_PDCDR, m_PDCDR))
                Xml.Add(New XElement(attribute_XX, m_XX))
                Xml.Add(New XElement(attribute_ZZ, m_ZZ))
                Xml.Add(New XElement(attribute_MLFH, m_MLFH))
                Xml.Add(New XElement(attribute_HD90, m_HD90))
                .Add(Xml)
            End With

            xmlData.Save(Filename)
        Catch ex As System.Exception
            ' Rethrows with the original stack trace, so the Try block does not change what
            ' callers see on a load or save error.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds a PRINTER element carrying only the numeric fields, in hundredths; unlike Save, the
    ''' dead-space values become elements named PNPA and PSNPA, and no attributes or schema location
    ''' are added.
    ''' </summary>
    Public ReadOnly Property ToXElement() As XElement
        Get
            ' XMLNS Local variables
            Dim xmlns As XNamespace = XNamespace.Get("")
            Dim name_PRINTER As XName = xmlns.GetName("PRINTER")

            Dim attribute_DEADSPACE1 As XName = xmlns.GetName("PNPA")
            Dim attribute_DEADSPACE2 As XName = xmlns.GetName("PSNPA")
            Dim attribute_CW As XName = xmlns.GetName("CW")
            Dim attribute_PW As XName = xmlns.GetName("PW")
            Dim attribute_PDCDL As XName = xmlns.GetName("PDCDL")
            Dim attribute_PDCDR As XName = xmlns.GetName("PDCDR")
            Dim attribute_XX As XName = xmlns.GetName("XX")
            Dim attribute_ZZ As XName = xmlns.GetName("ZZ")
            Dim attribute_MLFH As XName = xmlns.GetName("MLFH")
            Dim attribute_HD90 As XName = xmlns.GetName("HD90")

            Dim ele_Printer As XElement
            Dim ele As XElement

            ele_Printer = New XElement(name_PRINTER)

            ele = New XElement(attribute_DEADSPACE1)
            ele.Add(m_DEADSPACE1)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_DEADSPACE2)
            ele.Add(m_DEADSPACE2)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_CW)
            ele.Add(m_CW)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_PW)
            ele.Add(m_PW)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_PDCDL)
            ele.Add(m_PDCDL)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_PDCDR)
            ele.Add(m_PDCDR)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_XX)
            ele.Add(m_XX)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_ZZ)
            ele.Add(m_ZZ)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_MLFH)
            ele.Add(m_MLFH)
            ele_Printer.Add(ele)

            ele = New XElement(attribute_HD90)
            ele.Add(m_HD90)
            ele_Printer.Add(ele)

            Return ele_Printer
        End Get

    End Property

    Public Property Filename() As String
        Get
            ' Returns only the name, without folder or extension, so C:\p\Label 1.xml gives Label
            ' 1; PrinterComparer compares this value case-insensitively.
            Return Path.GetFileNameWithoutExtension(m_Filename)
        End Get
        Set(ByVal value As String)
            ' Removes every character other than ASCII letters, digits, space and hyphen, so
            ' My.Printer_2 becomes MyPrinter2; the folder and extension are lost, and FullFilename
            ' then returns this bare name.
            m_Filename = Regex.Replace(value, "[^a-zA-Z0-9 -]", "")
        End Set
    End Property
    Public ReadOnly Property FullFilename() As String
        Get
            Return m_Filename
        End Get
    End Property

    Public Property Type() As String
        Get
            Return m_Type
        End Get
        Set(value As String)
            m_Type = value
        End Set
    End Property

    Public Property Pseudonym() As String
        Get
            Return m_Pseudonym
        End Get
        Set(value As String)
            m_Pseudonym = value
        End Set
    End Property

    Public Property Scale() As String
        Get
            Return m_Scale
        End Get
        Set(value As String)
            m_Scale = value
        End Set
    End Property

    Public Property Renderer() As String
        Get
            Return m_Renderer
        End Get
        Set(value As String)
            m_Renderer = value
        End Set
    End Property

    Public Property Deadspace1() As Single
        Get
            ' Converts stored hundredths back to units, for example 150 to 1.5.
            Return m_DEADSPACE1 / 100
        End Get
        Set(value As Single)
            ' CInt rounds to whole hundredths using banker's rounding, so 1.234 becomes 123 and
            ' reads back as 1.23, while 0.125 gives 12.5, which rounds to the even 12.
            m_DEADSPACE1 = CInt(value * 100)
        End Set
    End Property

    Public Property Deadspace2() As Single
        Get
            Return m_DEADSPACE2 / 100
        End Get
        Set(value As Single)
            m_DEADSPACE2 = CInt(value * 100)
        End Set
    End Property

    Public Property CW() As Single
        Get
            Return m_CW / 100
        End Get
        Set(value As Single)
            ' Unlike the dead-space setters, this keeps fractions, so 1.234 is stored as about
            ' 123.4 and written to XML with its decimals.
            m_CW = value * 100
        End Set
    End Property

    Public Property PW() As Single
        Get
            Return m_PW / 100
        End Get
        Set(value As Single)
            m_PW = value * 100
        End Set
    End Property

    Public Property PDCDL() As Single
        Get
            Return m_PDCDL / 100
        End Get
        Set(value As Single)
            m_PDCDL = value * 100
        End Set
    End Property

    Public Property PDCDR() As Single
        Get
            Return m_PDCDR / 100
        End Get
        Set(value As Single)
            m_PDCDR = value * 100
        End Set
    End Property

    Public Property XX() As Single
        Get
            Return m_XX / 100
        End Get
        Set(value As Single)
            m_XX = value * 100
        End Set
    End Property

    Public Property MLFH() As Single
        Get
            Return m_MLFH / 100
        End Get
        Set(value As Single)
            m_MLFH = value * 100
        End Set
    End Property

    Public Property HD90() As Single
        Get
            Return m_HD90 / 100
        End Get
        Set(value As Single)
            m_HD90 = value * 100
        End Set
    End Property

    Public Property ZZ() As Single
        Get
            Return m_ZZ / 100
        End Get
        Set(value As Single)
            m_ZZ = value * 100
        End Set
    End Property


End Class
