''' <summary>
''' Tab page colours by area of the main window. DEFAULTTABCOLOR is Color.Empty, which ShowTab
''' replaces with the user's chosen default tab colour.
''' </summary>
Public Class TabColors
    Public Shared ReadOnly DEFAULTTABCOLOR As Color = Color.Empty
    Public Shared ReadOnly CLIENTTABSCOLOR As Color = Color.FromArgb(221, 235, 247)
    Public Shared ReadOnly ACCOUNTINGTABSCOLOR As Color = Color.FromArgb(226, 239, 218)
    Public Shared ReadOnly DOCUMENTSTABCOLOR As Color = Color.FromArgb(255, 242, 204)
    Public Shared ReadOnly DORVATORONLINETABCOLOR As Color = Color.FromArgb(237, 226, 246)
    Public Shared ReadOnly FORMSTABCOLOR As Color = Color.FromArgb(252, 228, 214)
    Public Shared ReadOnly MARKETINGTABSCOLOR As Color = Color.FromArgb(255, 230, 240)
    Public Shared ReadOnly NOTESTABCOLOR As Color = Color.FromArgb(255, 255, 204)
    Public Shared ReadOnly SCHEDULINGTABSCOLOR As Color = Color.FromArgb(214, 240, 240)
    Public Shared ReadOnly TASKSREMINDERSTABSCOLOR As Color = Color.FromArgb(242, 242, 242)
End Class
