Imports GalleNix
Imports Xunit

Public Class GalleNixTests

    <Fact>
    Public Sub CheckLicense2AgainstTheRefusingLicenceLibraryGivesNoLicence()
        ' 41 is a capacity feature, 43 is not: both checks end at no licence and no capacity.
        For Each FeatureCode As Integer In {41, 43}
            Dim Details As LicenseDetailsObject = License.CheckLicense2(False, FeatureCode, License.COMPONENT_GENERIC_STR, True)
            Assert.Equal(LicenseTypeEnum.None, CType(Details.LicenseType, LicenseTypeEnum))
            Assert.Equal(0, Details.CapacityCount)
        Next
        Assert.Equal(LicenseTypeEnum.Unlicensed, GlobalLicenseDetails.LicenseType)
        Assert.False(CBool(GlobalLicenseDetails.IsMXBusinessLicense()))
        Assert.Throws(Of InvalidLicenseException)(Function() License.ValidateCapacity(0, 1))
    End Sub

    <Fact>
    Public Sub IniFileDataFoldersJoinTheWayTheCallersAppendToThem()
        ' Callers append "Change Data\..." to the shared folder and "\Blobs" to the instance folder.
        Dim SharedFolder As String = IniFile.GetAppDataFolderWithoutInstanceName()
        Assert.EndsWith(IO.Path.DirectorySeparatorChar, SharedFolder)
        Assert.Equal(SharedFolder & IniFile.GetLongInstanceName(), IniFile.GetAppDataFolder())
        Assert.False(IniFile.GetAppDataFolder().EndsWith(IO.Path.DirectorySeparatorChar))
        ' 009 packs the version as major.minor.build.
        Assert.Equal(3, IniFile.GetVersion().Split("."c).Length)
    End Sub

    <Fact>
    Public Sub StandardAICodesLoadWithSuffixAndVariableLengths()
        Dim NetWeight As AI = AIs.AIList.Single(Function(a) a.ID = "310")
        Assert.Equal(AIDataType.DataTypeEnum.Numeric, NetWeight.DataTypes.Single().Type)
        Assert.True(NetWeight.DataTypes.Single().FixedLength)
        Dim Batch As AI = AIs.AIList.Single(Function(a) a.ID = "10")
        Assert.Equal(AIDataType.DataTypeEnum.AlphaNumeric, Batch.DataTypes.Single().Type)
        Assert.Equal(20, Batch.DataTypes.Single().Length)
        Assert.False(Batch.DataTypes.Single().FixedLength)
    End Sub

End Class
