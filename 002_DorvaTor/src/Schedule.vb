' Schedule business object for the SCHEDULE table. Its ColumnList includes ScheduleDataXML, the
' column RealRemind reads and rewrites as one serialized appointment set. It also offers a shared
' helper that stores a value under a key in SCHEDULESETTINGS.
Imports DorvaTor.BusinessObjectBaseClass

Imports DorvaTor.DataOperations

Public Class Schedule
    Inherits BusinessObject
#Region "Private Constants"
    Private Const TABLENAME = "SCHEDULE"
    Private Const SETTINGSTABLENAME = "SCHEDULESETTINGS"
#End Region
#Region "Overriden Base Class Methods"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        ColumnList = "Descr,WorkDayStartTime,WorkDayEndTime,EmployeeID,ScheduleDataXML,IsDefault,IsEmployeeBased"
    End Sub

#End Region

#Region "Business-Class Specific Methods"

    ''' <summary>
    ''' Runs an UPDATE only, so a KeyName with no existing SCHEDULESETTINGS row changes nothing. Key
    ''' and value are both double-quoted with embedded quotes doubled.
    ''' </summary>
    Public Shared Sub SaveScheduleSetting(ByVal argDatabaseConnString As String, ByVal KeyName As String, ByVal NewValue As String)
        Dim objDA As DataAccess = New DataAccess(argDatabaseConnString)
        objDA.blnExecuteSQL("UPDATE SCHEDULESETTINGS SET KeyValue = """ + Replace(NewValue, """", """""") + """ WHERE KeyName = """ + Replace(KeyName, """", """""") + """;", False)
        objDA.Close()
        objDA = Nothing
    End Sub

#End Region

End Class
