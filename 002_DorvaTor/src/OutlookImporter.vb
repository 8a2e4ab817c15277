Imports Microsoft.Office.Interop

''' <summary>
''' Reads contacts from the default Outlook Contacts folder.
''' </summary>
Public Class OutlookImporter
    Private m_OutlookApp As Outlook.Application
    Private m_NS As Outlook.NameSpace

    Public Sub New()
        Try
            ' Starts an Outlook instance for this object. Failures are caught, leaving the fields
            ' Nothing.
            m_OutlookApp = New Outlook.Application
            m_NS = m_OutlookApp.GetNamespace("MAPI")
        Catch ex As System.Exception

        End Try


    End Sub

    ''' <summary>
    ''' Returns the ContactItem objects from the default Contacts folder, using its own Outlook
    ''' instance and namespace rather than the fields set in New. It returns Nothing, not an empty
    ''' list, when the folder is empty, so callers must check for it.
    ''' </summary>
    Public Function GetAllContacts() As ArrayList
        Dim objOutlookTB As New Outlook.Application
        Dim objContact As Outlook.ContactItem
        Dim objContactFolder As Outlook.MAPIFolder
        Dim intCnt As Integer
        Dim intSourceItemSize As Integer = 0
        Dim larySourceItems As Outlook.Items
        intCnt = 0
        Dim lary As New ArrayList


        Dim objNS As Outlook.NameSpace = objOutlookTB.GetNamespace("MAPI")
        objContactFolder = objNS.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderContacts)
        larySourceItems = objContactFolder.Items
        intSourceItemSize = larySourceItems.Count

        If intSourceItemSize = 0 Then
            Return Nothing
        End If

        For intCnt = 1 To intSourceItemSize
            ' Entries that are not ContactItem, such as distribution lists, are left out.
            If (TypeName(larySourceItems.Item(intCnt)) = "ContactItem") Then
                objContact = larySourceItems.Item(intCnt)
                lary.Add(objContact)
            End If
        Next
        Return lary

    End Function


End Class
