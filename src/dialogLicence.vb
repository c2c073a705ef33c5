''' <summary>
''' Licence dialog that PolarTrans_Shown opens on every start. OK (同意する) accepts the licence
''' terms; Cancel (同意しない), Esc or closing the dialog declines, and the program closes.
''' </summary>
Public Class dialogLicence

End Class
