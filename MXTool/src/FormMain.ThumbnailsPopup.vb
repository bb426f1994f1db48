' Adds to FormMain the field holding the thumbnails popup container, declared WithEvents so
' Handles clauses can bind its events.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils
Imports System.Net.NetworkInformation
Imports RUA_Interface
Imports GalleNix
Imports GalleNix.DefaultProperyValues
Imports GalleNix.Constants
Imports System.Threading
Imports MXToolHelper
Imports DevExpress.XtraBars

Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Assigning a new instance moves any Handles-bound handlers from the old container to the new
    ''' one.
    ''' </summary>
    Private WithEvents PopupControlContainer_Thumbnails As DevExpress.XtraBars.PopupControlContainer
End Class
