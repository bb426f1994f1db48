''' <summary>
''' Holds the result of one licence check as built by License.CheckLicense2, including the lock
''' code.
''' </summary>
Public Class LicenseDetailsObject

	Public Property FeatureCode As String
	Public Property LicenseType As Integer
	Public Property TimeLeft As Date
	Public Property LockingCode As String
	Public Property CapacityCount As Integer
	Public Property Name As String

End Class
