' Gives each new OTOTSALE a zero, not Nothing, in LCA and in all fifteen RCPM and fifteen SAPM
' values. Every assignment goes through the property setters, so each one raises the change
' notifications.
Partial Public Class OTOTSALE
    Inherits Global.System.Data.Objects.DataClasses.EntityObject
    Sub New()
        LCA = 0
        RCPM1 = 0
        RCPM2 = 0
        RCPM3 = 0
        RCPM4 = 0
        RCPM5 = 0
        RCPM6 = 0
        RCPM7 = 0
        RCPM8 = 0
        RCPM9 = 0
        RCPM10 = 0
        RCPM11 = 0
        RCPM12 = 0
        RCPM13 = 0
        RCPM14 = 0
        RCPM15 = 0
        SAPM1 = 0
        SAPM2 = 0
        SAPM3 = 0
        SAPM4 = 0
        SAPM5 = 0
        SAPM6 = 0
        SAPM7 = 0
        SAPM8 = 0
        SAPM9 = 0
        SAPM10 = 0
        SAPM11 = 0
        SAPM12 = 0
        SAPM13 = 0
        SAPM14 = 0
        SAPM15 = 0
    End Sub

End Class
