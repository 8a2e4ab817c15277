Partial Public Class frmEmailTemplate
    Inherits dlgBaseDialog

End Class
