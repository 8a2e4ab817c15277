#Region " IMPORTS STATEMENTS "
Imports Microsoft.VisualBasic.FileIO
Imports System.Text
Imports System.Data.OleDb
Imports DorvaTor.DataOperations
#End Region

''' <summary>This class reads in the specially formatted Region (Neighbourhoods) files when the Client wants to update them and/or set up Real Remind regions for them.</summary>
''' <remarks></remarks>
Public Class RegionFileReader

    Private mstrFileName As String = ""
    Private Regions() As String = New String() {}
    Private Neighbourhoods As New ArrayList

#Region " REGION: NEW_INSTANCE "
    ''' <summary>Reads these regions based on the fully-qualified path and filename of the CSV file to be processed.</summary>
    ''' <param name="argFileName"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal argFileName As String)
        MyBase.New()
        ' Rejecting an empty name or a missing file here lets Read open the path without further
        ' checks.
        If argFileName = "" Or Not System.IO.File.Exists(argFileName) Then
            Throw New Exception("Filename does not exist or is not valid.")
        Else
            mstrFileName = argFileName
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The first CSV record holds the region names. Each later record lists the neighbourhoods of
    ''' the region in the same position: record 2 belongs to the first region, record 3 to the
    ''' second.
    ''' </summary>
    Public Sub Read()
        Dim CurrentRecordFields() As String
        Dim CurrentRecord As Long = 1
        Dim delimiter As String = ","

        Cursor.Current = Cursors.WaitCursor

        Try
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(mstrFileName)
                MyReader.SetDelimiters(New String() {delimiter})

                Do Until MyReader.EndOfData
                    'read the entire file, recognizing the first records as the regions and the rest as
                    'the neighbourhoods for each region, in sequence by region.
                    CurrentRecordFields = MyReader.ReadFields
                    ' An empty file leaves Regions as an empty array, so WriteToDatabase
                    ' writes no regions.
                    If CurrentRecord = 1 Then
                        Regions = CurrentRecordFields
                    Else
                        Neighbourhoods.Add(CurrentRecordFields)
                    End If
                    CurrentRecord = CurrentRecord + 1
                Loop
            End Using
        Catch ex As Exception
            ' When parsing fails, the error passes to the caller before any database write, and
            ' the wait cursor is not reset.
            Throw
        End Try

        Cursor.Current = Cursors.Default

        WriteToDatabase()
    End Sub

    Private Sub WriteToDatabase()
        Dim i As Long
        Dim objDA As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim objStr As New StringBuilder
        Dim gID As String = ""

        Cursor.Current = Cursors.WaitCursor

        ' Nothing is checked against existing rows, so importing the same file twice inserts every
        ' region again.
        For i = 0 To Regions.Length - 1
            ' This GUID becomes the Level1ID of the region's neighbourhoods, which links the
            ' level-2 rows to the region.
            gID = System.Guid.NewGuid.ToString()
            'we need to write all the defined regions, and each regions neighbourhoods into the database
            'in neighbourhood_level1 and neighbourhood_level2.  They are related by the level1id record
            'of the neighbourhood-level2 record. First, make the regions in neighbourhood_level1:

            objStr.Append("INSERT INTO NEIGHBOURHOOD_LEVEL1 (ID, " + _
                          "NeighbourhoodLevel1Name, " + _
                          "NeighbourhoodLevel1Descr) VALUES (")
            objStr.Append("""" + gID + """, """ + Replace(Regions(i).ToString, """", """""") + """, """ + "" + """)")
            objDA.blnExecuteSQL(objStr.ToString, False)
            ' Clearing the builder keeps the next INSERT from being appended to this one.
            objStr.Remove(0, objStr.Length)

            Dim neighborhood As String
            ' A region with no matching record gets no neighbourhoods. Records beyond the number
            ' of regions are ignored.
            If i < Neighbourhoods.Count Then
                ' An empty CSV field still comes through as an empty string and is inserted as a
                ' neighbourhood.
                For Each neighborhood In Neighbourhoods.Item(i)
                    'next, make each subsequent neighbourhood for each region in neighbourhood_level2
                    objStr.Append("INSERT INTO NEIGHBOURHOOD_LEVEL2 (ID, " + _
                                  "NeighbourhoodLevel2Name, " + _
                                  "NeighbourhoodLevel2Descr, " + _
                                  "Level1ID) VALUES (")
                    objStr.Append("""" + System.Guid.NewGuid.ToString() + """, """ + _
                                  Replace(neighborhood, """", """""") + """, """ + _
                                  "" + """, """ + _
                                  gID + """)")
                    objDA.blnExecuteSQL(objStr.ToString, False)
                    objStr.Remove(0, objStr.Length)

                Next
            End If
        Next

        Cursor.Current = Cursors.Default

    End Sub

End Class
