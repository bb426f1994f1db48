' Holds one process-wide copy of license details in shared properties and answers capacity and
' permission queries from it. Update copies every field from a LicenseDetailsObject. The query
' methods all read FeatureCode, so Update must run before them; until it does, FeatureCode is
' Nothing and the capacity checks return False.
Imports Localisation

Public Class GlobalLicenseDetails
    Public Shared Property FeatureCode As String

    Public Shared Property LicenseType As LicenseTypeEnum

    Public Shared Property TimeLeft As DateTime

    Public Shared Property LockingCode As String

    Public Shared Property CapacityCount As Int32

    Public Shared Property Name As String

    Public Shared Sub Update(ByVal LDO As LicenseDetailsObject)
        FeatureCode = LDO.FeatureCode
        LicenseType = CType(LDO.LicenseType, LicenseTypeEnum)
        TimeLeft = LDO.TimeLeft
        LockingCode = LDO.LockingCode
        CapacityCount = LDO.CapacityCount
        Name = LDO.Name
    End Sub

    Public Shared Function IsCapacity() As Boolean
        Select Case FeatureCode
            Case "41", "47", "46"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Download is refused only when FeatureCode is "46" and the upper-cased scale type is not "XS
    ''' SERIES"; for example, code "41" allows any scale.
    ''' </summary>
    Public Shared Function IsDataDownloadAllowed(ByVal ScaleType As String) As Boolean
        Return Not (FeatureCode = "46" And Not ScaleType.ToUpperInvariant = "XS SERIES")
    End Function

    Public Shared Function GetLicenseCountString(ByVal CurrentScaleCount As Integer) As String
        If IsCapacity() Then
            Return String.Format(Translate.GetScreenText("Licensed Scale Count = {0} of {1}"), CurrentScaleCount, CapacityCount)
        Else
            Return Translate.GetScreenText("Unknown License")
        End If
    End Function

    ''' <summary>
    ''' Matches the same three feature codes as IsCapacity and returns the Boolean result boxed as
    ''' Object.
    ''' </summary>
    Public Shared Function IsMXBusinessLicense() As Object
        Select Case FeatureCode
            Case "41", "47", "46"
                Return True
            Case Else
                Return False
        End Select
    End Function
End Class
