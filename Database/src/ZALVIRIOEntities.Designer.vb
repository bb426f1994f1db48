Option Strict Off
Option Explicit On

Public Class ZALVIRIOEntities
    Inherits System.Data.Objects.ObjectContext
    Private _DEPTs As System.Data.Objects.ObjectSet(Of Database.DEPT)
    Private _DTOTs As System.Data.Objects.ObjectSet(Of Database.DTOT)
    Private _OPRs As System.Data.Objects.ObjectSet(Of Database.OPR)
    Private _OTOTs As System.Data.Objects.ObjectSet(Of Database.OTOT)
    Private _OTOTSALEs As System.Data.Objects.ObjectSet(Of Database.OTOTSALE)
    Private _LGTOTs As System.Data.Objects.ObjectSet(Of Database.LGTOT)
    Private _PLUGRPs As System.Data.Objects.ObjectSet(Of Database.PLUGRP)
    Private _PLUs As System.Data.Objects.ObjectSet(Of Database.PLU)
    Private _PLUTOTs As System.Data.Objects.ObjectSet(Of Database.PLUTOT)
    Private _PTOTs As System.Data.Objects.ObjectSet(Of Database.PTOT)
    Private _TAXes As System.Data.Objects.ObjectSet(Of Database.TAX)
    Private _TAXTOTs As System.Data.Objects.ObjectSet(Of Database.TAXTOT)
    Private _GTOTs As System.Data.Objects.ObjectSet(Of Database.GTOT)
    Private _HTOTs As System.Data.Objects.ObjectSet(Of Database.HTOT)
    Private _MCTOTs As System.Data.Objects.ObjectSet(Of Database.MCTOT)
    Private _PRTOTs As System.Data.Objects.ObjectSet(Of Database.PRTOT)
    Private _SCTOTs As System.Data.Objects.ObjectSet(Of Database.SCTOT)
    Private _TRCTOTs As System.Data.Objects.ObjectSet(Of Database.TRCTOT)
    Private _NETWORKs As System.Data.Objects.ObjectSet(Of Database.NETWORK)
    Private _MXSETTINGS As System.Data.Objects.ObjectSet(Of Database.MXSETTING)
    Private _ALERTs As System.Data.Objects.ObjectSet(Of Database.ALERT)
    Private _CUSTOM_REPORT_COLUMNS As System.Data.Objects.ObjectSet(Of Database.CUSTOM_REPORT_COLUMNS)
    Private _PAYs As System.Data.Objects.ObjectSet(Of Database.PAY)
    Private _PAYMENT_TYPE_SALES As System.Data.Objects.ObjectSet(Of Database.PAYMENT_TYPE_SALES)
    Private _USERs As System.Data.Objects.ObjectSet(Of Database.USER)
    Private _ROLEs As System.Data.Objects.ObjectSet(Of Database.ROLE)
    Private _SECURED_FUNCTIONS_IN_ROLE As System.Data.Objects.ObjectSet(Of Database.SECURED_FUNCTIONS_IN_ROLE)
    Private _SCHEDULED_TASKS As System.Data.Objects.ObjectSet(Of Database.SCHEDULED_TASKS)
    Private _IMDB_DEFAULTS As System.Data.Objects.ObjectSet(Of Database.IMDB_DEFAULTS)
    Private _SCALEs As System.Data.Objects.ObjectSet(Of Database.SCALE)
    Private _METADATAs As System.Data.Objects.ObjectSet(Of Database.METADATA)
    Private _MMs As System.Data.Objects.ObjectSet(Of Database.MM)
    Private _OFTOTs As System.Data.Objects.ObjectSet(Of Database.OFTOT)
    Private _IMDB_MM As System.Data.Objects.ObjectSet(Of Database.IMDB_MM)
    Private _IMDB_MMG As System.Data.Objects.ObjectSet(Of Database.IMDB_MMG)
    Private _IMDB_MMI As System.Data.Objects.ObjectSet(Of Database.IMDB_MMI)
    Private _IMDB_MMQL As System.Data.Objects.ObjectSet(Of Database.IMDB_MMQL)
    Private _ACTOTs As System.Data.Objects.ObjectSet(Of Database.ACTOT)
    Private _STOREs As System.Data.Objects.ObjectSet(Of Database.STORE)
    Private _ALLERGENs As System.Data.Objects.ObjectSet(Of Database.ALLERGEN)
    Private _IMDB_RECORDS As System.Data.Objects.ObjectSet(Of Database.IMDB_RECORDS)
    Private _VTOTs As System.Data.Objects.ObjectSet(Of Database.VTOT)
    Private _PVCHRs As System.Data.Objects.ObjectSet(Of Database.PVCHR)
    Private _CNTOTs As System.Data.Objects.ObjectSet(Of Database.CNTOT)
    Private _ELRs As System.Data.Objects.ObjectSet(Of Database.ELR)

    ''' <summary>
    ''' Initializes a new ZALVIRIOEntities object using the connection string found in the 'ZALVIRIOEntities' section of the application configuration file.
    ''' </summary>
    Public Sub New()
        MyBase.New("name=ZALVIRIOEntities", "ZALVIRIOEntities")
    End Sub

    ''' <summary>
    ''' Initialize a new ZALVIRIOEntities object.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "ZALVIRIOEntities")
    End Sub

    ''' <summary>
    ''' Initialize a new ZALVIRIOEntities object.
    ''' </summary>
    Public Sub New(ByVal connection As System.Data.EntityClient.EntityConnection)
        MyBase.New(connection, "ZALVIRIOEntities")
    End Sub

    ''' <summary>
    ''' There are no comments for DEPTs in the schema.
    ''' </summary>
    Public ReadOnly Property DEPTs() As System.Data.Objects.ObjectSet(Of Database.DEPT)
        Get
            If (Me._DEPTs Is Nothing) Then
                Me._DEPTs = MyBase.CreateObjectSet(Of Database.DEPT)("DEPTs")
            End If
            Return Me._DEPTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for DTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property DTOTs() As System.Data.Objects.ObjectSet(Of Database.DTOT)
        Get
            If (Me._DTOTs Is Nothing) Then
                Me._DTOTs = MyBase.CreateObjectSet(Of Database.DTOT)("DTOTs")
            End If
            Return Me._DTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for OPRs in the schema.
    ''' </summary>
    Public ReadOnly Property OPRs() As System.Data.Objects.ObjectSet(Of Database.OPR)
        Get
            If (Me._OPRs Is Nothing) Then
                Me._OPRs = MyBase.CreateObjectSet(Of Database.OPR)("OPRs")
            End If
            Return Me._OPRs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for OTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property OTOTs() As System.Data.Objects.ObjectSet(Of Database.OTOT)
        Get
            If (Me._OTOTs Is Nothing) Then
                Me._OTOTs = MyBase.CreateObjectSet(Of Database.OTOT)("OTOTs")
            End If
            Return Me._OTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for OTOTSALEs in the schema.
    ''' </summary>
    Public ReadOnly Property OTOTSALEs() As System.Data.Objects.ObjectSet(Of Database.OTOTSALE)
        Get
            If (Me._OTOTSALEs Is Nothing) Then
                Me._OTOTSALEs = MyBase.CreateObjectSet(Of Database.OTOTSALE)("OTOTSALEs")
            End If
            Return Me._OTOTSALEs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for LGTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property LGTOTs() As System.Data.Objects.ObjectSet(Of Database.LGTOT)
        Get
            If (Me._LGTOTs Is Nothing) Then
                Me._LGTOTs = MyBase.CreateObjectSet(Of Database.LGTOT)("LGTOTs")
            End If
            Return Me._LGTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for PLUGRPs in the schema.
    ''' </summary>
    Public ReadOnly Property PLUGRPs() As System.Data.Objects.ObjectSet(Of Database.PLUGRP)
        Get
            If (Me._PLUGRPs Is Nothing) Then
                Me._PLUGRPs = MyBase.CreateObjectSet(Of Database.PLUGRP)("PLUGRPs")
            End If
            Return Me._PLUGRPs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for PLUs in the schema.
    ''' </summary>
    Public ReadOnly Property PLUs() As System.Data.Objects.ObjectSet(Of Database.PLU)
        Get
            If (Me._PLUs Is Nothing) Then
                Me._PLUs = MyBase.CreateObjectSet(Of Database.PLU)("PLUs")
            End If
            Return Me._PLUs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for PLUTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property PLUTOTs() As System.Data.Objects.ObjectSet(Of Database.PLUTOT)
        Get
            If (Me._PLUTOTs Is Nothing) Then
                Me._PLUTOTs = MyBase.CreateObjectSet(Of Database.PLUTOT)("PLUTOTs")
            End If
            Return Me._PLUTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for PTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property PTOTs() As System.Data.Objects.ObjectSet(Of Database.PTOT)
        Get
            If (Me._PTOTs Is Nothing) Then
                Me._PTOTs = MyBase.CreateObjectSet(Of Database.PTOT)("PTOTs")
            End If
            Return Me._PTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for TAXes in the schema.
    ''' </summary>
    Public ReadOnly Property TAXes() As System.Data.Objects.ObjectSet(Of Database.TAX)
        Get
            If (Me._TAXes Is Nothing) Then
                Me._TAXes = MyBase.CreateObjectSet(Of Database.TAX)("TAXes")
            End If
            Return Me._TAXes
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for TAXTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property TAXTOTs() As System.Data.Objects.ObjectSet(Of Database.TAXTOT)
        Get
            If (Me._TAXTOTs Is Nothing) Then
                Me._TAXTOTs = MyBase.CreateObjectSet(Of Database.TAXTOT)("TAXTOTs")
            End If
            Return Me._TAXTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for GTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property GTOTs() As System.Data.Objects.ObjectSet(Of Database.GTOT)
        Get
            If (Me._GTOTs Is Nothing) Then
                Me._GTOTs = MyBase.CreateObjectSet(Of Database.GTOT)("GTOTs")
            End If
            Return Me._GTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for HTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property HTOTs() As System.Data.Objects.ObjectSet(Of Database.HTOT)
        Get
            If (Me._HTOTs Is Nothing) Then
                Me._HTOTs = MyBase.CreateObjectSet(Of Database.HTOT)("HTOTs")
            End If
            Return Me._HTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for MCTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property MCTOTs() As System.Data.Objects.ObjectSet(Of Database.MCTOT)
        Get
            If (Me._MCTOTs Is Nothing) Then
                Me._MCTOTs = MyBase.CreateObjectSet(Of Database.MCTOT)("MCTOTs")
            End If
            Return Me._MCTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for PRTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property PRTOTs() As System.Data.Objects.ObjectSet(Of Database.PRTOT)
        Get
            If (Me._PRTOTs Is Nothing) Then
                Me._PRTOTs = MyBase.CreateObjectSet(Of Database.PRTOT)("PRTOTs")
            End If
            Return Me._PRTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for SCTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property SCTOTs() As System.Data.Objects.ObjectSet(Of Database.SCTOT)
        Get
            If (Me._SCTOTs Is Nothing) Then
                Me._SCTOTs = MyBase.CreateObjectSet(Of Database.SCTOT)("SCTOTs")
            End If
            Return Me._SCTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for TRCTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property TRCTOTs() As System.Data.Objects.ObjectSet(Of Database.TRCTOT)
        Get
            If (Me._TRCTOTs Is Nothing) Then
                Me._TRCTOTs = MyBase.CreateObjectSet(Of Database.TRCTOT)("TRCTOTs")
            End If
            Return Me._TRCTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for NETWORKs in the schema.
    ''' </summary>
    Public ReadOnly Property NETWORKs() As System.Data.Objects.ObjectSet(Of Database.NETWORK)
        Get
            If (Me._NETWORKs Is Nothing) Then
                Me._NETWORKs = MyBase.CreateObjectSet(Of Database.NETWORK)("NETWORKs")
            End If
            Return Me._NETWORKs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for MXSETTINGS in the schema.
    ''' </summary>
    Public ReadOnly Property MXSETTINGS() As System.Data.Objects.ObjectSet(Of Database.MXSETTING)
        Get
            If (Me._MXSETTINGS Is Nothing) Then
                Me._MXSETTINGS = MyBase.CreateObjectSet(Of Database.MXSETTING)("MXSETTINGS")
            End If
            Return Me._MXSETTINGS
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for ALERTs in the schema.
    ''' </summary>
    Public ReadOnly Property ALERTs() As System.Data.Objects.ObjectSet(Of Database.ALERT)
        Get
            If (Me._ALERTs Is Nothing) Then
                Me._ALERTs = MyBase.CreateObjectSet(Of Database.ALERT)("ALERTs")
            End If
            Return Me._ALERTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for CUSTOM_REPORT_COLUMNS in the schema.
    ''' </summary>
    Public ReadOnly Property CUSTOM_REPORT_COLUMNS() As System.Data.Objects.ObjectSet(Of Database.CUSTOM_REPORT_COLUMNS)
        Get
            If (Me._CUSTOM_REPORT_COLUMNS Is Nothing) Then
                Me._CUSTOM_REPORT_COLUMNS = MyBase.CreateObjectSet(Of Database.CUSTOM_REPORT_COLUMNS)("CUSTOM_REPORT_COLUMNS")
            End If
            Return Me._CUSTOM_REPORT_COLUMNS
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for PAYs in the schema.
    ''' </summary>
    Public ReadOnly Property PAYs() As System.Data.Objects.ObjectSet(Of Database.PAY)
        Get
            If (Me._PAYs Is Nothing) Then
                Me._PAYs = MyBase.CreateObjectSet(Of Database.PAY)("PAYs")
            End If
            Return Me._PAYs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for PAYMENT_TYPE_SALES in the schema.
    ''' </summary>
    Public ReadOnly Property PAYMENT_TYPE_SALES() As System.Data.Objects.ObjectSet(Of Database.PAYMENT_TYPE_SALES)
        Get
            If (Me._PAYMENT_TYPE_SALES Is Nothing) Then
                Me._PAYMENT_TYPE_SALES = MyBase.CreateObjectSet(Of Database.PAYMENT_TYPE_SALES)("PAYMENT_TYPE_SALES")
            End If
            Return Me._PAYMENT_TYPE_SALES
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for USERs in the schema.
    ''' </summary>
    Public ReadOnly Property USERs() As System.Data.Objects.ObjectSet(Of Database.USER)
        Get
            If (Me._USERs Is Nothing) Then
                Me._USERs = MyBase.CreateObjectSet(Of Database.USER)("USERs")
            End If
            Return Me._USERs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for ROLEs in the schema.
    ''' </summary>
    Public ReadOnly Property ROLEs() As System.Data.Objects.ObjectSet(Of Database.ROLE)
        Get
            If (Me._ROLEs Is Nothing) Then
                Me._ROLEs = MyBase.CreateObjectSet(Of Database.ROLE)("ROLEs")
            End If
            Return Me._ROLEs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for SECURED_FUNCTIONS_IN_ROLE in the schema.
    ''' </summary>
    Public ReadOnly Property SECURED_FUNCTIONS_IN_ROLE() As System.Data.Objects.ObjectSet(Of Database.SECURED_FUNCTIONS_IN_ROLE)
        Get
            If (Me._SECURED_FUNCTIONS_IN_ROLE Is Nothing) Then
                Me._SECURED_FUNCTIONS_IN_ROLE = MyBase.CreateObjectSet(Of Database.SECURED_FUNCTIONS_IN_ROLE)("SECURED_FUNCTIONS_IN_ROLE")
            End If
            Return Me._SECURED_FUNCTIONS_IN_ROLE
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for SCHEDULED_TASKS in the schema.
    ''' </summary>
    Public ReadOnly Property SCHEDULED_TASKS() As System.Data.Objects.ObjectSet(Of Database.SCHEDULED_TASKS)
        Get
            If (Me._SCHEDULED_TASKS Is Nothing) Then
                Me._SCHEDULED_TASKS = MyBase.CreateObjectSet(Of Database.SCHEDULED_TASKS)("SCHEDULED_TASKS")
            End If
            Return Me._SCHEDULED_TASKS
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for IMDB_DEFAULTS in the schema.
    ''' </summary>
    Public ReadOnly Property IMDB_DEFAULTS() As System.Data.Objects.ObjectSet(Of Database.IMDB_DEFAULTS)
        Get
            If (Me._IMDB_DEFAULTS Is Nothing) Then
                Me._IMDB_DEFAULTS = MyBase.CreateObjectSet(Of Database.IMDB_DEFAULTS)("IMDB_DEFAULTS")
            End If
            Return Me._IMDB_DEFAULTS
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for SCALEs in the schema.
    ''' </summary>
    Public ReadOnly Property SCALEs() As System.Data.Objects.ObjectSet(Of Database.SCALE)
        Get
            If (Me._SCALEs Is Nothing) Then
                Me._SCALEs = MyBase.CreateObjectSet(Of Database.SCALE)("SCALEs")
            End If
            Return Me._SCALEs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for METADATAs in the schema.
    ''' </summary>
    Public ReadOnly Property METADATAs() As System.Data.Objects.ObjectSet(Of Database.METADATA)
        Get
            If (Me._METADATAs Is Nothing) Then
                Me._METADATAs = MyBase.CreateObjectSet(Of Database.METADATA)("METADATAs")
            End If
            Return Me._METADATAs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for MMs in the schema.
    ''' </summary>
    Public ReadOnly Property MMs() As System.Data.Objects.ObjectSet(Of Database.MM)
        Get
            If (Me._MMs Is Nothing) Then
                Me._MMs = MyBase.CreateObjectSet(Of Database.MM)("MMs")
            End If
            Return Me._MMs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for OFTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property OFTOTs() As System.Data.Objects.ObjectSet(Of Database.OFTOT)
        Get
            If (Me._OFTOTs Is Nothing) Then
                Me._OFTOTs = MyBase.CreateObjectSet(Of Database.OFTOT)("OFTOTs")
            End If
            Return Me._OFTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for IMDB_MM in the schema.
    ''' </summary>
    Public ReadOnly Property IMDB_MM() As System.Data.Objects.ObjectSet(Of Database.IMDB_MM)
        Get
            If (Me._IMDB_MM Is Nothing) Then
                Me._IMDB_MM = MyBase.CreateObjectSet(Of Database.IMDB_MM)("IMDB_MM")
            End If
            Return Me._IMDB_MM
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for IMDB_MMG in the schema.
    ''' </summary>
    Public ReadOnly Property IMDB_MMG() As System.Data.Objects.ObjectSet(Of Database.IMDB_MMG)
        Get
            If (Me._IMDB_MMG Is Nothing) Then
                Me._IMDB_MMG = MyBase.CreateObjectSet(Of Database.IMDB_MMG)("IMDB_MMG")
            End If
            Return Me._IMDB_MMG
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for IMDB_MMI in the schema.
    ''' </summary>
    Public ReadOnly Property IMDB_MMI() As System.Data.Objects.ObjectSet(Of Database.IMDB_MMI)
        Get
            If (Me._IMDB_MMI Is Nothing) Then
                Me._IMDB_MMI = MyBase.CreateObjectSet(Of Database.IMDB_MMI)("IMDB_MMI")
            End If
            Return Me._IMDB_MMI
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for IMDB_MMQL in the schema.
    ''' </summary>
    Public ReadOnly Property IMDB_MMQL() As System.Data.Objects.ObjectSet(Of Database.IMDB_MMQL)
        Get
            If (Me._IMDB_MMQL Is Nothing) Then
                Me._IMDB_MMQL = MyBase.CreateObjectSet(Of Database.IMDB_MMQL)("IMDB_MMQL")
            End If
            Return Me._IMDB_MMQL
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for ACTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property ACTOTs() As System.Data.Objects.ObjectSet(Of Database.ACTOT)
        Get
            If (Me._ACTOTs Is Nothing) Then
                Me._ACTOTs = MyBase.CreateObjectSet(Of Database.ACTOT)("ACTOTs")
            End If
            Return Me._ACTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for STOREs in the schema.
    ''' </summary>
    Public ReadOnly Property STOREs() As System.Data.Objects.ObjectSet(Of Database.STORE)
        Get
            If (Me._STOREs Is Nothing) Then
                Me._STOREs = MyBase.CreateObjectSet(Of Database.STORE)("STOREs")
            End If
            Return Me._STOREs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for ALLERGENs in the schema.
    ''' </summary>
    Public ReadOnly Property ALLERGENs() As System.Data.Objects.ObjectSet(Of Database.ALLERGEN)
        Get
            If (Me._ALLERGENs Is Nothing) Then
                Me._ALLERGENs = MyBase.CreateObjectSet(Of Database.ALLERGEN)("ALLERGENs")
            End If
            Return Me._ALLERGENs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for IMDB_RECORDS in the schema.
    ''' </summary>
    Public ReadOnly Property IMDB_RECORDS() As System.Data.Objects.ObjectSet(Of Database.IMDB_RECORDS)
        Get
            If (Me._IMDB_RECORDS Is Nothing) Then
                Me._IMDB_RECORDS = MyBase.CreateObjectSet(Of Database.IMDB_RECORDS)("IMDB_RECORDS")
            End If
            Return Me._IMDB_RECORDS
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for VTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property VTOTs() As System.Data.Objects.ObjectSet(Of Database.VTOT)
        Get
            If (Me._VTOTs Is Nothing) Then
                Me._VTOTs = MyBase.CreateObjectSet(Of Database.VTOT)("VTOTs")
            End If
            Return Me._VTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for PVCHRs in the schema.
    ''' </summary>
    Public ReadOnly Property PVCHRs() As System.Data.Objects.ObjectSet(Of Database.PVCHR)
        Get
            If (Me._PVCHRs Is Nothing) Then
                Me._PVCHRs = MyBase.CreateObjectSet(Of Database.PVCHR)("PVCHRs")
            End If
            Return Me._PVCHRs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for CNTOTs in the schema.
    ''' </summary>
    Public ReadOnly Property CNTOTs() As System.Data.Objects.ObjectSet(Of Database.CNTOT)
        Get
            If (Me._CNTOTs Is Nothing) Then
                Me._CNTOTs = MyBase.CreateObjectSet(Of Database.CNTOT)("CNTOTs")
            End If
            Return Me._CNTOTs
        End Get
    End Property

    ''' <summary>
    ''' There are no comments for ELRs in the schema.
    ''' </summary>
    Public ReadOnly Property ELRs() As System.Data.Objects.ObjectSet(Of Database.ELR)
        Get
            If (Me._ELRs Is Nothing) Then
                Me._ELRs = MyBase.CreateObjectSet(Of Database.ELR)("ELRs")
            End If
            Return Me._ELRs
        End Get
    End Property

    '''<summary>
    '''Deprecated Method for adding a new object to the DEPTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToDEPTs(ByVal dEPT As Database.DEPT)
        MyBase.AddObject("DEPTs", dEPT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the DTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToDTOTs(ByVal dTOT As Database.DTOT)
        MyBase.AddObject("DTOTs", dTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the OPRs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToOPRs(ByVal oPR As Database.OPR)
        MyBase.AddObject("OPRs", oPR)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the OTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToOTOTs(ByVal oTOT As Database.OTOT)
        MyBase.AddObject("OTOTs", oTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the OTOTSALEs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToOTOTSALEs(ByVal oTOTSALE As Database.OTOTSALE)
        MyBase.AddObject("OTOTSALEs", oTOTSALE)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the LGTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToLGTOTs(ByVal lGTOT As Database.LGTOT)
        MyBase.AddObject("LGTOTs", lGTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the PLUGRPs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToPLUGRPs(ByVal pLUGRP As Database.PLUGRP)
        MyBase.AddObject("PLUGRPs", pLUGRP)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the PLUs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToPLUs(ByVal pLU As Database.PLU)
        MyBase.AddObject("PLUs", pLU)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the PLUTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToPLUTOTs(ByVal pLUTOT As Database.PLUTOT)
        MyBase.AddObject("PLUTOTs", pLUTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the PTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToPTOTs(ByVal pTOT As Database.PTOT)
        MyBase.AddObject("PTOTs", pTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the TAXes EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToTAXes(ByVal tAX As Database.TAX)
        MyBase.AddObject("TAXes", tAX)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the TAXTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToTAXTOTs(ByVal tAXTOT As Database.TAXTOT)
        MyBase.AddObject("TAXTOTs", tAXTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the GTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToGTOTs(ByVal gTOT As Database.GTOT)
        MyBase.AddObject("GTOTs", gTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the HTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToHTOTs(ByVal hTOT As Database.HTOT)
        MyBase.AddObject("HTOTs", hTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the MCTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToMCTOTs(ByVal mCTOT As Database.MCTOT)
        MyBase.AddObject("MCTOTs", mCTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the PRTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToPRTOTs(ByVal pRTOT As Database.PRTOT)
        MyBase.AddObject("PRTOTs", pRTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the SCTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToSCTOTs(ByVal sCTOT As Database.SCTOT)
        MyBase.AddObject("SCTOTs", sCTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the TRCTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToTRCTOTs(ByVal tRCTOT As Database.TRCTOT)
        MyBase.AddObject("TRCTOTs", tRCTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the NETWORKs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToNETWORKs(ByVal nETWORK As Database.NETWORK)
        MyBase.AddObject("NETWORKs", nETWORK)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the MXSETTINGS EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToMXSETTINGS(ByVal mXSETTING As Database.MXSETTING)
        MyBase.AddObject("MXSETTINGS", mXSETTING)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the ALERTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToALERTs(ByVal aLERT As Database.ALERT)
        MyBase.AddObject("ALERTs", aLERT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the CUSTOM_REPORT_COLUMNS EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToCUSTOM_REPORT_COLUMNS(ByVal cUSTOM_REPORT_COLUMNS As Database.CUSTOM_REPORT_COLUMNS)
        MyBase.AddObject("CUSTOM_REPORT_COLUMNS", cUSTOM_REPORT_COLUMNS)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the PAYs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToPAYs(ByVal pAY As Database.PAY)
        MyBase.AddObject("PAYs", pAY)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the PAYMENT_TYPE_SALES EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToPAYMENT_TYPE_SALES(ByVal pAYMENT_TYPE_SALES As Database.PAYMENT_TYPE_SALES)
        MyBase.AddObject("PAYMENT_TYPE_SALES", pAYMENT_TYPE_SALES)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the USERs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToUSERs(ByVal uSER As Database.USER)
        MyBase.AddObject("USERs", uSER)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the ROLEs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToROLEs(ByVal rOLE As Database.ROLE)
        MyBase.AddObject("ROLEs", rOLE)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the SECURED_FUNCTIONS_IN_ROLE EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToSECURED_FUNCTIONS_IN_ROLE(ByVal sECURED_FUNCTIONS_IN_ROLE As Database.SECURED_FUNCTIONS_IN_ROLE)
        MyBase.AddObject("SECURED_FUNCTIONS_IN_ROLE", sECURED_FUNCTIONS_IN_ROLE)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the SCHEDULED_TASKS EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToSCHEDULED_TASKS(ByVal sCHEDULED_TASKS As Database.SCHEDULED_TASKS)
        MyBase.AddObject("SCHEDULED_TASKS", sCHEDULED_TASKS)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the IMDB_DEFAULTS EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToIMDB_DEFAULTS(ByVal iMDB_DEFAULTS As Database.IMDB_DEFAULTS)
        MyBase.AddObject("IMDB_DEFAULTS", iMDB_DEFAULTS)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the SCALEs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToSCALEs(ByVal sCALE As Database.SCALE)
        MyBase.AddObject("SCALEs", sCALE)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the METADATAs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToMETADATAs(ByVal mETADATA As Database.METADATA)
        MyBase.AddObject("METADATAs", mETADATA)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the MMs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToMMs(ByVal mM As Database.MM)
        MyBase.AddObject("MMs", mM)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the OFTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToOFTOTs(ByVal oFTOT As Database.OFTOT)
        MyBase.AddObject("OFTOTs", oFTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the IMDB_MM EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToIMDB_MM(ByVal iMDB_MM As Database.IMDB_MM)
        MyBase.AddObject("IMDB_MM", iMDB_MM)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the IMDB_MMG EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToIMDB_MMG(ByVal iMDB_MMG As Database.IMDB_MMG)
        MyBase.AddObject("IMDB_MMG", iMDB_MMG)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the IMDB_MMI EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToIMDB_MMI(ByVal iMDB_MMI As Database.IMDB_MMI)
        MyBase.AddObject("IMDB_MMI", iMDB_MMI)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the IMDB_MMQL EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToIMDB_MMQL(ByVal iMDB_MMQL As Database.IMDB_MMQL)
        MyBase.AddObject("IMDB_MMQL", iMDB_MMQL)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the ACTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToACTOTs(ByVal aCTOT As Database.ACTOT)
        MyBase.AddObject("ACTOTs", aCTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the STOREs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToSTOREs(ByVal sTORE As Database.STORE)
        MyBase.AddObject("STOREs", sTORE)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the ALLERGENs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToALLERGENs(ByVal aLLERGEN As Database.ALLERGEN)
        MyBase.AddObject("ALLERGENs", aLLERGEN)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the IMDB_RECORDS EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToIMDB_RECORDS(ByVal iMDB_RECORDS As Database.IMDB_RECORDS)
        MyBase.AddObject("IMDB_RECORDS", iMDB_RECORDS)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the VTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToVTOTs(ByVal vTOT As Database.VTOT)
        MyBase.AddObject("VTOTs", vTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the PVCHRs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToPVCHRs(ByVal pVCHR As Database.PVCHR)
        MyBase.AddObject("PVCHRs", pVCHR)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the CNTOTs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToCNTOTs(ByVal cNTOT As Database.CNTOT)
        MyBase.AddObject("CNTOTs", cNTOT)
    End Sub

    '''<summary>
    '''Deprecated Method for adding a new object to the ELRs EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToELRs(ByVal eLR As Database.ELR)
        MyBase.AddObject("ELRs", eLR)
    End Sub

End Class
