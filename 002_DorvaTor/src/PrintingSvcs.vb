Imports System.Drawing.Printing

Public Class PrintingSvcs
    ''' <summary>
    ''' True when Windows reports no installed printers. The function is declared without a type, so
    ''' callers get the Boolean as an Object.
    ''' </summary>
    Public Shared Function NoPrintersInstalled()
        Return (PrinterSettings.InstalledPrinters.Count <= 0)
    End Function
End Class
