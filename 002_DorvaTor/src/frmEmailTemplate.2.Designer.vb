Partial Class frmEmailTemplate
    Inherits dlgBaseDialog

    Friend WithEvents TableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebLinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontDialogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnderlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperscriptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubscruptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrikeoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FontIncreaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontDecreaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertIndentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveIndentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OrderedListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnorderedListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProvinceStateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostCodeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelephoneToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CellularToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgentBrokerageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CcityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProvinceStateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelephoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CellularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
