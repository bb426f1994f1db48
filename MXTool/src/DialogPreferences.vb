Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel
Imports MXBusiness
Imports Database
Imports Database.Languages
Imports Localisation

Partial Public Class DialogPreferences
    Private Const STR_ENGLISH_NAME As String = "EnglishName"

    ''' <summary>
    ''' As a Boolean field it starts False.
    ''' </summary>
    Private m_IsLoading As Boolean
    ''' <summary>
    ''' BindingList raises ListChanged on adds, removals and resets, so bound controls refresh
    ''' automatically.
    ''' </summary>
    Private m_Allergens As BindingList(Of Allergens.AllergenItem)
End Class
