Imports System.Reflection
Imports System.Windows.Forms
Imports DormeTo.Utilities.Language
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
    Public Sub WithNoLicenceTheCheckOpensTheLicenceWizardInItsLanguage()
        Dim Wizard As Form = Nothing
        Dim Footer As Control = Nothing
        Dim Watch As New Timer With {.Interval = 300}
        AddHandler Watch.Tick, Sub()
                                   Wizard = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                   If Wizard Is Nothing Then Return
                                   Watch.Stop()
                                   Footer = Wizard.Controls.Find("labelFooter", True).Single()
                                   ' Activated (a window manager's, which the tests lack) starts the wizard's licence check; the user cancels at once, while it runs.
                                   GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Wizard, {EventArgs.Empty})
                                   Wizard.Close()
                               End Sub
        Watch.Start()
        Dim Details As LicenseDetailsObject = License.CheckLicense2(True, 47, License.COMPONENT_GENERIC_STR, False)
        Watch.Dispose()
        ' The check goes on to its end on the closed wizard's pages (an exception on its thread would end the program).
        Dim Until As Date = Now.AddSeconds(20)
        While Footer.Text = "" AndAlso Now < Until
            Application.DoEvents()
        End While
        Assert.Equal("Click Next to continue.", Footer.Text)
        Assert.Equal(LicenseTypeEnum.None, CType(Details.LicenseType, LicenseTypeEnum))
        Assert.Equal("MXBusiness Pro Licence Activation", Wizard.Text)
        ' The wizard's texts come from Language\LAC_Language.xml beside it.
        Assert.Equal("English", LanguageManagerCollection.GetCreateLanguageManager("LAC").CurrentLanguage?.Name)
    End Sub

    <Fact>
    Public Sub SetDialogVisibilityHidesAModelessWaitWindowAndKeepsAModalOneInItsDialog()
        ' The start's wait window is modeless: hidden, it can't cover (and take the clicks of) the dialogs shown meanwhile.
        Using Wait As New DialogPleaseWait
            Wait.Show()
            Common.SetDialogVisibility(Wait, False)
            Assert.False(Wait.Visible)
            Common.SetDialogVisibility(Wait, True)
            Assert.True(Wait.Visible)
        End Using
        ' A job's modal wait window stays shown (hiding it would end its ShowDialog before the job ends), no longer
        ' topmost, so the message that ends the job comes above it.
        Dim StillShown, StillOnTop As Boolean
        Using Wait As New DialogPleaseWait
            Dim Watch As New Timer With {.Interval = 200}
            AddHandler Watch.Tick, Sub()
                                       Watch.Stop()
                                       Common.SetDialogVisibility(Wait, False)
                                       StillShown = Wait.Visible
                                       StillOnTop = Wait.TopMost
                                       Common.CloseDialog(Wait)
                                   End Sub
            Watch.Start()
            Wait.ShowDialog(Nothing)
            Watch.Dispose()
        End Using
        Assert.True(StillShown)
        Assert.False(StillOnTop)
    End Sub

    <Fact>
    Public Sub IniFileDataFoldersJoinTheWayTheCallersAppendToThem()
        ' Callers append "Change Data\..." to the shared folder and "\Blobs" to the instance folder.
        Dim SharedFolder As String = IniFile.GetAppDataFolderWithoutInstanceName()
        Assert.EndsWith(IO.Path.DirectorySeparatorChar, SharedFolder)
        Assert.Equal(SharedFolder & IniFile.GetLongInstanceName(), IniFile.GetAppDataFolder())
        Assert.False(IniFile.GetAppDataFolder().EndsWith(IO.Path.DirectorySeparatorChar))
        ' Database packs the version as major.minor.build.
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

    <Fact>
    Public Sub APrinterFolderLoadsItsSavedPrinterInACommaDecimalCulture()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "Printers " & Now.Ticks)
        IO.Directory.CreateDirectory(Folder)
        ' Hundredths with a fraction, and a file that is no printer beside it.
        Dim Saved As New PrinterItem With {.CW = 80.555F}
        Saved.Save(IO.Path.Combine(Folder, "Deli.xml"))
        IO.File.WriteAllText(IO.Path.Combine(Folder, "readme.txt"), "Printers")
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal(Saved.CW, New Printer(Folder).PrinterItems.Single().CW)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

End Class
