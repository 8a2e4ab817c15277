''' <summary>
''' A second-level neighbourhood with a name, a description and a Level1ID column, stored in
''' NEIGHBOURHOOD_LEVEL2 through BusinessObject.
''' </summary>
Public Class NeighbourhoodLevel2
    Inherits BusinessObject

    Const TABLENAME = "NEIGHBOURHOOD_LEVEL2"


    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        Me.ColumnList = "NeighbourhoodLevel2Name,NeighbourhoodLevel2Descr,Level1ID"
    End Sub


End Class
