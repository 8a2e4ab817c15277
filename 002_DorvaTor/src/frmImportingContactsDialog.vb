Imports System.Data.OleDb

''' <summary>
''' Saves the mapped contacts that are checked, as new clients (ClientMapper) or other contacts
''' (OtherContactMapper), showing its progress, then refreshes the open tabs and closes itself.
''' </summary>
Public Class frmImportingContactsDialog
    Private m_objMapped As ArrayList
    Private m_Type As Enumerations.ContactMapperType
    Private m_tabBaseCollection As Generic.Dictionary(Of String, tabTabBase)
    Private mstrGroupsToAssign As String = ""

    Public Sub New(ByVal argMapped As ArrayList, ByVal argType As Enumerations.ContactMapperType, _
                   ByVal argTabs As Generic.Dictionary(Of String, tabTabBase))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        m_objMapped = argMapped
        m_Type = argType
        m_tabBaseCollection = argTabs
    End Sub

    'Pipe separated CLIENTGROUPS IDs given to every imported client
    Public Property GroupsToAssign() As String
        Get
            Return mstrGroupsToAssign
        End Get
        Set(ByVal value As String)
            mstrGroupsToAssign = value
        End Set
    End Property

    Private Sub frmImportingContactsDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ImportContacts()
        For Each objTab As tabTabBase In If(m_tabBaseCollection, New Generic.Dictionary(Of String, tabTabBase)).Values
            objTab.RefreshMe()
        Next
        Me.Close()
    End Sub

    Private Sub ImportContacts()
        Dim intDone As Integer = 0
        progBar.Maximum = m_objMapped.Count
        For Each objMapped As Object In m_objMapped
            intDone += 1
            lblProgress.Text = "Importing record " & CStr(intDone) & " of " & CStr(m_objMapped.Count)
            progBar.Value = intDone
            Application.DoEvents()
            If objMapped Is Nothing OrElse Not objMapped.Checked Then Continue For
            If TypeOf objMapped Is ClientMapper Then
                ' The trial's client limit stops the import at the limit.
                If Client.CheckIfOverClientLimit() Then Exit For
                SaveClient(CType(objMapped, ClientMapper))
            Else
                SaveOtherContact(CType(objMapped, OtherContactMapper))
            End If
        Next
    End Sub

    Private Sub SaveClient(ByVal argMapper As ClientMapper)
        Dim objClient As New Client(frmMain.objCulture)
        ' The country and province come as text: a name, an abbreviation, or the province as the
        ' client window lists it ("ON - Ontario"); the client keeps the IDs of their rows.
        Dim objCountryID As Object = Execute("SELECT ID FROM COUNTRY WHERE Name = ? OR Abbreviation = ?", argMapper.Country, argMapper.Country)
        Dim objProvinceID As Object = Execute("SELECT ID FROM PROVINCE WHERE Name = ? OR Abbreviation = ? OR Abbreviation & ' - ' & Name = ?", _
                                              argMapper.ProvinceState, argMapper.ProvinceState, argMapper.ProvinceState)
        ' With no birthday, today's date, which the client window saves for a new client.
        Execute("INSERT INTO CUSTOMER (ID, FirstName, LastName, Address1, Address2, City, CountryID, ProvStateID, PostCode, Telephone, FaxNumber, Cellular, " & _
                "EmailAddress, DateOfBirth, ClientNum, EmployerCompany, Notes, PostCodeMask, CreateDate, CreateUser, LastUpdatedDate, LastUpdatedUser, ActiveFlag, GroupID) " & _
                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", _
                objClient.ObjectID, argMapper.FirstName, argMapper.LastName, argMapper.Address1, argMapper.Address2, argMapper.City, _
                objCountryID, objProvinceID, argMapper.PostCode, argMapper.Telephone, argMapper.Fax, argMapper.Cellular, argMapper.EmailAddress, _
                If(argMapper.Birthday = Date.MinValue, Today, argMapper.Birthday), argMapper.ClientNum, argMapper.EmployerCompany, _
                argMapper.Notes, Client.DeterminePostCodeMask(If(argMapper.Country, "")), Now, "IMPORT", Now, "IMPORT", True, mstrGroupsToAssign)
    End Sub

    Private Sub SaveOtherContact(ByVal argMapper As OtherContactMapper)
        Dim objContact As New Contact(frmMain.objCulture)
        Execute("INSERT INTO CONTACTS (ID, ContactName, BusinessName, Address, City, ProvState, Country, PostCode, Telephone, FaxNumber, " & _
                "SecondName, EmailAddress, WebsiteURL, Notes, Cellular, PostCodeMask) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", _
                objContact.ObjectID, argMapper.ContactName, argMapper.BusinessName, argMapper.Address, argMapper.City, argMapper.ProvState, _
                argMapper.Country, argMapper.PostCode, argMapper.Telephone, argMapper.FaxNumber, argMapper.SecondName, argMapper.EmailAddress, _
                argMapper.WebsiteURL, argMapper.Notes, argMapper.Cellular, Client.DeterminePostCodeMask(If(argMapper.Country, "")))
    End Sub

    'Runs the SQL with the values as its parameters; gives the first column of its first row, if any.
    Private Shared Function Execute(ByVal argSQL As String, ByVal ParamArray argValues() As Object) As Object
        Using objConnection As New OleDbConnection(frmMain.objCulture.DatabaseConnString)
            Dim objCommand As New OleDbCommand(argSQL, objConnection)
            For Each objValue As Object In argValues
                objCommand.Parameters.AddWithValue("?", If(objValue, DBNull.Value))
            Next
            objConnection.Open()
            Return objCommand.ExecuteScalar()
        End Using
    End Function
End Class
