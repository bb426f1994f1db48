Option Strict On
Option Explicit On

Imports System

'Blank placeholder images: the program's own images are not part of the tree.
Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MXTool.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Public ReadOnly Property Band_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Band_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Band_Grey_32x32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Band_Grey_32x32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Barcode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Barcode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BlackCross_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BlackCross_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property BlueSpinner() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BlueSpinner", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CSV_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CSV_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Calendar4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Calendar4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CircleStar1_32x32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CircleStar1_32x32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ClearData_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ClearData_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Clock_128x128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Clock_128x128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Clock_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Clock_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Clock_32x32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Clock_32x32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CollectTotals() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CollectTotals", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Copy]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Cross_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cross_24x24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Cross_Disabled_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cross_Disabled_24x24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Cube]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cube", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Cube3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cube3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Currency]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Currency", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Database]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Database", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Database2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Database2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property DatabaseBlue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DatabaseBlue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Delete]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Disk]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Disk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Disk_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Disk_24x24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Disks]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Disks", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property DocumentNewSmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DocumentNewSmall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property EFT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EFT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Email3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Email3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Email_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Email_24x24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Excel_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Excel_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Exclamation_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Exclamation_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Export]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Export", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Folder3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folder3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property FullScreen1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FullScreen1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Gear]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Gear", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Hash_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hash_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Help2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Import]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Import", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Info]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Join_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Join_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Keyboard]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Keyboard2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keyboard2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Label]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Label", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Label2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Label2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Ledger02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ledger02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property License_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("License_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Loop2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Loop2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MXBUSIconPNG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MXBUSIconPNG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Media]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Media", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Message_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Message_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Messages]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Messages", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MixAndMatch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MixAndMatch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property MixAndMatch_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MixAndMatch_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Money_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Money_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NewsInfo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewsInfo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Nutrition_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nutrition_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Operators() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Operators", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Peers_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Peers_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Pen]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PenSmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PenSmall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Ping]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ping", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Printer3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Printer3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Receive() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Receive", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Receive2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Receive2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Recycle_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Recycle_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Refresh]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Refresh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property RenameSmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RenameSmall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Report_32x32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Report_32x32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Rss1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Rss1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Safe3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Safe3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Scale]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Scale", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Screwdriver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Screwdriver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Security]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Security", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Send]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Send", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Shield]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Shield", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Sitemap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sitemap", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Spanner_32x32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Spanner_32x32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Star]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Star", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Store_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Store_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Target]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Target", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Target_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Target_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Target_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Target_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Target_Red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Target_Red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Tick_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tick_24x24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Tick_Disabled_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tick_Disabled_24x24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property User2_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("User2_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property View_16x16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("View_16x16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property View_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("View_24x24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [Wizard]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wizard", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ZALVIRIOPro_Splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZALVIRIOPro_Splash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ZALVIRIO_Splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZALVIRIO_Splash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [bin]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [container]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("container", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [modes]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("modes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [packrun]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("packrun", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [role]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("role", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property [user]() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("user", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
