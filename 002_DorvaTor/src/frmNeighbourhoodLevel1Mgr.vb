Imports Janus.Windows.GridEX

''' <summary>
''' The regions (NEIGHBOURHOOD_LEVEL1) that listings are placed in, opened from Manage, Regions and
''' Neighbourhoods. Names and descriptions are typed in the grid.
''' </summary>
Public Class frmNeighbourhoodLevel1Mgr
    Inherits frmGridListMgrBase

    Private Const COLUMNS As String = "NeighbourhoodLevel1Name AS [Region], NeighbourhoodLevel1Descr AS [Description] " & _
        "FROM NEIGHBOURHOOD_LEVEL1 ORDER BY NeighbourhoodLevel1Name"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "Region", "Regions", "SELECT ID, " & COLUMNS, _
                   "Manage the regions that listings are placed in. Type in a cell to change it.")
        gridManage.AllowEdit = InheritableBoolean.True
        ClipboardSlot = "ClipboardRegion"
        ListSQL = "SELECT " & COLUMNS
    End Sub

    Protected Overrides Function NewBusinessObject() As BusinessObject
        Return New NeighbourhoodLevel1(CultureObject)
    End Function

    Friend Overrides Sub NewRecord()
        AddGridRow("Region", "New Region")
    End Sub
End Class
