Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' All members are Shared, and the private constructor blocks instances.
''' </summary>
Public NotInheritable Class RegionAndLanguageHelper

  ' Geo classes
  Private Enum GeoClass
    ''' <summary>
    ''' 16 is the Windows GEOCLASS_NATION value that GetUserGeoID expects.
    ''' </summary>
    Nation = 16
    Region = 14
  End Enum

  ' GEOGRAPHICAL LOCATION INFORMATION
  Private Enum SYSGEOTYPEEnum
    ' Nation
    GEO_NATION = 1
    ' Latitude
    GEO_LATITUDE = 2
    ' Longitude
    GEO_LONGITUDE = 3
    ' Two-letter ISO 3166 code
    GEO_ISO2 = 4
    ' Three-letter ISO 3166 code
    GEO_ISO3 = 5
    ' RFC1766(en-US) language code
    GEO_RFC1766 = 6
    ' LCID
    GEO_LCID = 7
    ' Full localized name of location (i.e. "France")
    GEO_FRIENDLYNAME = 8
    ' Full English name of nation
    GEO_OFFICIALNAME = 9
    ' Time Zones
    GEO_TIMEZONES = 10
    ' the primary language(s) for the nation in order of importance
    GEO_OFFICIALLANGUAGES = 11
    ' UN code
    GEO_ISO_UN_NUMBER = 12
    ' The parent of a location
    GEO_PARENT = 13
  End Enum

  Private Sub New()
  End Sub

  <DllImport("kernel32.dll")>
  Private Shared Function GetUserDefaultLCID() As Integer
  End Function
  <DllImport("kernel32.dll")>
  Private Shared Function GetGeoInfo(ByVal geoid As Integer, ByVal geoType As Integer, ByVal lpGeoData As StringBuilder, ByVal cchData As Integer, ByVal langid As Integer) As Integer
  End Function
  <DllImport("kernel32.dll", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)>
  Private Shared Function GetUserGeoID(ByVal kind As GeoClass) As Integer
  End Function

  ''' <summary>
  ''' This function returns the machine's associtated ISO3166 code for current machine
  ''' </summary>
  Public Shared Function GetMachineCurrentLocation() As String
    ' This reads the user's geographic location setting, not the display language.
    Dim pcGEOID As Integer = GetUserGeoID(GeoClass.Nation)
    Dim pcLANGID As Integer = GetUserDefaultLCID()
    Dim geoBuffer As StringBuilder = New StringBuilder(100)
    ' GEO_ISO3 asks for the three-letter code, such as "FRA". If the call writes nothing, the
    ' buffer stays empty and an empty string is returned.
    GetGeoInfo(pcGEOID, SYSGEOTYPEEnum.GEO_ISO3, geoBuffer, geoBuffer.Capacity, pcLANGID)
    Return geoBuffer.ToString().Trim()
  End Function

End Class
