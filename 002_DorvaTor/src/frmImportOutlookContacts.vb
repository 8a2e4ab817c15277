''' <summary>
''' Loads the contacts returned by OutlookImporter and lets the user pick which ones to import as
''' either Clients or Other Contacts, editing the mapped details in a property grid first. The
''' constructor builds two parallel mapper lists, m_objMappedClients and m_objMappedOtherContacts,
''' one entry per Outlook contact at the same position. It then adds one list-view item per contact
''' in that same order. Every handler uses the list-view item index directly as the index into both
''' mapper lists, so all three lists must stay aligned. The radio buttons choose which mapper list
''' the grid shows and which list OK hands to frmImportingContactsDialog.
''' </summary>
Public Class frmImportOutlookContacts
    Implements IRefreshable
    Private m_dataSet As DataSet
    Private m_dataAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Stays False until the list view is filled, so the check and option handlers ignore events
    ''' raised during setup. It also stays False if no contacts were found, which leaves those
    ''' handlers inactive for the life of the form.
    ''' </summary>
    Private m_blnDoneLoading As Boolean = False
    Private m_strErrorNames As New ArrayList

    Private m_Type As Enumerations.ContactMapperType
    ''' <summary>
    ''' Replaced in the constructor by the result of GetOutlookContacts, so it becomes Nothing when
    ''' Outlook returns no contacts.
    ''' </summary>
    Private m_objOutlookContacts As New ArrayList
    ''' <summary>
    ''' Holds one entry per Outlook contact, or Nothing where mapping threw, so position i always
    ''' matches list-view item i.
    ''' </summary>
    Private m_objMappedClients As New ArrayList
    Private m_objMappedOtherContacts As New ArrayList
#Region "Constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim strDesc As String
        strDesc = "Complete the missing data for the selected Contact.  These details will be used to create a new "
        ' The option handlers rebuild this same text whenever the destination type changes.
        If Me.optClients.Checked Then
            strDesc += "Client."
        ElseIf Me.optOtherContacts.Checked Then
            strDesc += "Other Contact."
        End If
        Me.lblDescription.Text = strDesc
        Me.SetupPropertyGrid()

        Me.Text = Me.Text + " Outlook"
        Me.lblTitle.Text = Me.lblTitle.Text + " Outlook"

        ' With no contacts the constructor stops here, leaving the list empty and m_blnDoneLoading
        ' False.
        m_objOutlookContacts = Me.GetOutlookContacts()

        If m_objOutlookContacts Is Nothing Then
            Exit Sub
        End If
        'Map each contact to the relevant object depending on what the destination type is.
        'For each outlook contact, store a clientmapper object as well as a OtherContactMapper object

        Me.EnumerateContacts()
        ' Must run after EnumerateContacts so the mapper lists already exist when items appear.
        Me.RefreshSourceContactList()
        m_blnDoneLoading = True
    End Sub
#End Region
    ''' <summary>
    ''' Makes two passes, one per mapper type, and each pass adds exactly one entry per contact even
    ''' when conversion fails. For example, three contacts where the second throws give [mapper,
    ''' Nothing, mapper]. New mappers start Checked to match the list-view items, which are also
    ''' added checked.
    ''' </summary>
    Private Sub EnumerateContacts()
        Dim objOutlookContact As Microsoft.Office.Interop.Outlook.ContactItem
        Dim objClientContact As ClientMapper
        Dim objOther As OtherContactMapper
        Dim i As Integer

        Try
            For i = 0 To m_objOutlookContacts.Count - 1
                objClientContact = Nothing
                Try
                    ' A list element that is not a ContactItem throws here, and the Catch turns
                    ' that contact into a Nothing entry.
                    objOutlookContact = m_objOutlookContacts(i)
                    objClientContact = Me.GetClientMapperObject(objOutlookContact)
                    If objClientContact IsNot Nothing Then
                        objClientContact.Checked = True
                    End If
                Catch ex As Exception
                    objClientContact = Nothing
                End Try
                m_objMappedClients.Add(objClientContact)
            Next
        Catch ex As Exception

        End Try

        Try
            For i = 0 To m_objOutlookContacts.Count - 1
                objOther = Nothing
                Try
                    objOutlookContact = m_objOutlookContacts(i)
                    objOther = Me.GetOtherContactMapperObject(objOutlookContact)
                    If objOther IsNot Nothing Then
                        objOther.Checked = True
                    End If
                Catch ex As Exception
                    objOther = Nothing
                End Try
                m_objMappedOtherContacts.Add(objOther)
            Next
        Catch ex As Exception

        End Try
    End Sub

#Region "Methods"
    Private Sub SetupPropertyGrid()
        Me.ContactPropertyGrid.Text = "Details"
    End Sub
    Private Sub RefreshSourceContactList()
        Dim i As Integer
        For i = 0 To m_objOutlookContacts.Count - 1
            ' The item key is the contact's index as text, and the shown text is the contact's
            ' FileAs value read late-bound.
            lstSourceContacts.Items.Add(i.ToString, CStr(m_objOutlookContacts(i).FileAs), "")
            lstSourceContacts.Items(i).Checked = True
        Next
    End Sub
    Public Sub RefreshMe() Implements IRefreshable.RefreshMe

    End Sub

    ''' <summary>
    ''' Returns Nothing for both a missing and an empty result, after telling the user, so the
    ''' caller checks only for Nothing.
    ''' </summary>
    Private Function GetOutlookContacts() As ArrayList
        Dim objData As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)

        Dim objOutlook As OutlookImporter = New OutlookImporter()
        Dim strData As New System.Text.StringBuilder
        Dim arrCol As ArrayList = New ArrayList
        arrCol = objOutlook.GetAllContacts
        ' An empty Contacts folder gives Nothing.
        If arrCol Is Nothing OrElse arrCol.Count = 0 Then
            MessageBox.Show("No Contact Items found in Outlook", "No Contacts Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If
        Return arrCol
    End Function
#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lstSourceContacts_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstSourceContacts.ItemCheck
        If m_blnDoneLoading = False Then
            Exit Sub
        End If
        If Me.lstSourceContacts.IsHandleCreated = False Then Exit Sub
        ' e.Index equals the mapper position because items were added in contact order. Both
        ' mapper types are updated, so switching the destination type keeps the user's selection.
        Dim objContact As ClientMapper = CType(m_objMappedClients.Item(e.Index), ClientMapper)
        If objContact IsNot Nothing Then objContact.Checked = e.NewValue

        Dim objOtherContact As OtherContactMapper = CType(m_objMappedOtherContacts.Item(e.Index), OtherContactMapper)
        If objOtherContact IsNot Nothing Then objOtherContact.Checked = e.NewValue

    End Sub

    Private Sub lstSourceContacts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSourceContacts.SelectedIndexChanged
        ' Exits when no item is selected, since SelectedItems(0) would otherwise fail.
        If (Me.lstSourceContacts.IsHandleCreated = False) Or (Me.lstSourceContacts.SelectedItems.Count = 0) Then Exit Sub

        ' The grid edits the mapper object itself, so changes made there are what OK passes on.
        If Not m_objMappedClients.Item(lstSourceContacts.SelectedItems(0).Index) Is Nothing Then
            If Me.optClients.Checked Then
                ContactPropertyGrid.SelectedObject = m_objMappedClients.Item(lstSourceContacts.SelectedItems(0).Index)
            ElseIf Me.optOtherContacts.Checked Then
                ContactPropertyGrid.SelectedObject = m_objMappedOtherContacts.Item(lstSourceContacts.SelectedItems(0).Index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies mailing-address and home fields. Only the Email1Address read is guarded, so any other
    ''' failing property read reaches EnumerateContacts, which stores Nothing for that contact.
    ''' </summary>
    Private Function GetClientMapperObject(ByRef argOutlookContact As Microsoft.Office.Interop.Outlook.ContactItem) As ClientMapper

        If argOutlookContact Is Nothing Then Return Nothing
        Dim objClient As New ClientMapper
        objClient.FirstName = argOutlookContact.FirstName
        objClient.LastName = argOutlookContact.LastName
        ' Address1 receives the whole formatted mailing address, while Address2 gets only the
        ' street part.
        objClient.Address1 = argOutlookContact.MailingAddress
        objClient.Address2 = argOutlookContact.MailingAddressStreet
        objClient.City = argOutlookContact.MailingAddressCity
        objClient.ProvinceState = argOutlookContact.MailingAddressState
        objClient.Country = argOutlookContact.MailingAddressCountry
        objClient.PostCode = argOutlookContact.MailingAddressPostalCode
        objClient.Telephone = argOutlookContact.HomeTelephoneNumber
        Try
            objClient.EmailAddress = argOutlookContact.Email1Address
        Catch ex As Exception
            objClient.EmailAddress = ""
        End Try

        Return objClient
    End Function
    ''' <summary>
    ''' Maps the business-side fields of the Outlook contact.
    ''' </summary>
    Private Function GetOtherContactMapperObject(ByRef argOutlookContact As Microsoft.Office.Interop.Outlook.ContactItem) As OtherContactMapper

        If argOutlookContact Is Nothing Then Return Nothing
        Dim objOther As New OtherContactMapper

        objOther.Address = argOutlookContact.BusinessAddress
        objOther.BusinessName = argOutlookContact.CompanyName
        objOther.Cellular = argOutlookContact.MobileTelephoneNumber
        objOther.City = argOutlookContact.BusinessAddressCity
        objOther.ContactName = argOutlookContact.FullName
        objOther.Country = argOutlookContact.BusinessAddressCountry
        objOther.FaxNumber = argOutlookContact.BusinessFaxNumber
        ' Stamps the note with the import day in the current culture's short date format.
        objOther.Notes = "Contact imported on " + Now.ToShortDateString
        objOther.PostCode = argOutlookContact.BusinessAddressPostalCode
        objOther.ProvState = argOutlookContact.BusinessAddressState
        objOther.SecondName = argOutlookContact.AssistantName
        objOther.Telephone = argOutlookContact.BusinessTelephoneNumber
        objOther.WebsiteURL = argOutlookContact.WebPage
        Try
            objOther.EmailAddress = argOutlookContact.Email1Address
        Catch ex As Exception
            objOther.EmailAddress = ""
        End Try

        Return objOther
    End Function

    ''' <summary>
    ''' Shares its body with optOtherContacts_CheckedChanged. A radio switch raises both handlers,
    ''' and each reads the current state, so the result does not depend on which runs first.
    ''' </summary>
    Private Sub optClients_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optClients.CheckedChanged
        If m_blnDoneLoading = False Then Exit Sub
        Dim strDesc As String
        strDesc = "Complete the missing data for the selected Contact.  These details will be used to create a new "
        If Me.optClients.Checked Then
            strDesc += "Client."
            ' Re-points the grid at the selected contact's mapper of the newly chosen type.
            If Me.lstSourceContacts.SelectedItems.Count > 0 Then
                ContactPropertyGrid.SelectedObject = Me.m_objMappedClients.Item(Me.lstSourceContacts.SelectedItems(0).Index)
            End If
        ElseIf Me.optOtherContacts.Checked Then
            strDesc += "Other Contact."
            If Me.lstSourceContacts.SelectedItems.Count > 0 Then
                ContactPropertyGrid.SelectedObject = Me.m_objMappedOtherContacts.Item(Me.lstSourceContacts.SelectedItems(0).Index)
            End If
        End If
        Me.lblDescription.Text = strDesc
    End Sub

    ''' <summary>
    ''' Same logic as optClients_CheckedChanged, so the two must be changed together.
    ''' </summary>
    Private Sub optOtherContacts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOtherContacts.CheckedChanged
        If m_blnDoneLoading = False Then Exit Sub
        Dim strDesc As String
        strDesc = "Complete the missing data for the selected Contact.  These details will be used to create a new "
        If Me.optClients.Checked Then
            strDesc += "Client."
            If Me.lstSourceContacts.SelectedItems.Count > 0 Then
                ContactPropertyGrid.SelectedObject = Me.m_objMappedClients.Item(Me.lstSourceContacts.SelectedItems(0).Index)
            End If
        ElseIf Me.optOtherContacts.Checked Then
            strDesc += "Other Contact."
            If Me.lstSourceContacts.SelectedItems.Count > 0 Then
                ContactPropertyGrid.SelectedObject = Me.m_objMappedOtherContacts.Item(Me.lstSourceContacts.SelectedItems(0).Index)
            End If
        End If
        Me.lblDescription.Text = strDesc
    End Sub

    ''' <summary>
    ''' The whole list of the chosen type is passed, including unchecked and Nothing entries. Each
    ''' mapper's Checked flag records whether the user selected it.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The mappers of the chosen type are passed on, together with m_Type.
        m_Type = If(Me.optOtherContacts.Checked, Enumerations.ContactMapperType.OtherContact, Enumerations.ContactMapperType.Client)
        Dim objAddEditModifyContact As frmImportingContactsDialog = New frmImportingContactsDialog(If(m_Type = Enumerations.ContactMapperType.OtherContact, m_objMappedOtherContacts, m_objMappedClients), Me.m_Type, frmMain.tabBaseCollection)
        ' Shown modally; this form stays open after the dialog closes.
        objAddEditModifyContact.ShowDialog()
    End Sub
End Class
