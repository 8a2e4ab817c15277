''' <summary>
''' A top-level neighbourhood record with a name and description, stored in NEIGHBOURHOOD_LEVEL1
''' through BusinessObject.
''' </summary>
Public Class NeighbourhoodLevel1
    Inherits BusinessObject

    Const TABLENAME = "NEIGHBOURHOOD_LEVEL1"


    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        Me.ColumnList = "NeighbourhoodLevel1Name,NeighbourhoodLevel1Descr"
    End Sub


End Class
