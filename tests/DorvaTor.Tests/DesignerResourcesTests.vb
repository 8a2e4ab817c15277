Imports System.Collections
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Windows.Forms

'The forms and controls whose designers read their pictures, icons and image lists from the .resx
'beside them: each one that the build holds opens and closes.
<Collection("User folder")>
Public Class DesignerResourcesTests

    'Every form and control (reports aside) whose InitializeComponent calls resources.GetObject/GetString.
    Private Shared ReadOnly TypeNames As String() = {
        "AppointmentForm", "CommissionRates", "frmAccountingPeriodMgr", "frmClientGroupMgr", "frmClientGroups",
        "frmClientNote", "frmClientsV2", "frmCountry", "frmCountryMgr", "frmCustomFields", "frmDocuments",
        "frmEmailTemplate", "frmEmailTemplateErrors", "frmFormatPickerPostCode", "frmFormatPickerTelephone",
        "frmGroupAssignment", "frmImportACTContacts", "frmImportMailingList", "frmImportOutlookCalendar",
        "frmImportOutlookContacts", "frmLabelPrintStartSettings", "frmListMgrBase", "frmListing",
        "frmMailingLabel", "frmPDFViewer", "frmPriority", "frmPriorityMgr", "frmProvince", "frmProvinceMgr",
        "frmSMTPMsg", "frmSchedule", "frmSettings", "frmSeverity", "frmSeverityMgr", "frmSubAccountMgr",
        "frmTemplateType", "frmTemplateTypeMgr", "frmWizard", "tabEmail", "tabFormEditor", "tabNotes",
        "tabSchedule", "tabSearch", "tabStartPage", "tabTabBase", "tabTimeline", "toolbarSchedule"}

    'A plain value for each argument the constructors take: the program's own Culture and its database,
    'a new record, empty text, and objects made the same way through their shortest constructor.
    Private Shared Function Argument(ByVal p As ParameterInfo, ByVal objCulture As DorvaTor.Culture) As Object
        Dim t As Type = If(p.ParameterType.IsByRef, p.ParameterType.GetElementType(), p.ParameterType)
        If t Is GetType(DorvaTor.Culture) Then Return objCulture
        If t Is GetType(String) Then Return If(p.Name.Contains("Connection"), objCulture.DatabaseConnString, "")
        If t Is GetType(DorvaTor.Enumerations.DialogMode) Then Return DorvaTor.Enumerations.DialogMode.NewRecord
        If t.IsValueType Then Return Activator.CreateInstance(t)
        'tabFormEditor shows the contract editor it is handed, as the main window hands it one.
        If t Is GetType(FormsContracts.IContract) Then Return New FormsContracts.CondoSchedule(objCulture.DatabaseConnString)
        If t.IsAbstract OrElse t.IsInterface Then Return Nothing
        Return Create(t, objCulture)
    End Function

    'Prefers a constructor that takes the Culture, as the program's callers hand it on.
    Private Shared Function Create(ByVal t As Type, ByVal objCulture As DorvaTor.Culture) As Object
        Dim ctor As ConstructorInfo = t.GetConstructors().OrderBy(Function(c) If(c.GetParameters().Any(Function(p) p.ParameterType.Name.StartsWith("Culture")), 0, 1)).ThenBy(Function(c) c.GetParameters().Length).First()
        Return ctor.Invoke(ctor.GetParameters().Select(Function(p) Argument(p, objCulture)).ToArray())
    End Function

    <Fact>
    Public Sub EachFormAndControlOpensWithTheResourcesItsDesignerReads()
        TestUserFolder.UseFreshCopy()
        Dim objCulture As New DorvaTor.Culture()
        Dim asm As Assembly = GetType(DorvaTor.Culture).Assembly
        Dim failures As New List(Of String)
        Dim opened As Integer = 0
        For Each strName As String In TypeNames
            Dim t As Type = asm.GetType("DorvaTor." & strName)
            If t Is Nothing Then Continue For 'not in the build yet
            Try
                'A window may tell of an empty source as it opens (frmImportOutlookContacts).
                Dim obj As Control = Nothing
                DatabaseTests.AnsweringMessageBoxes(Sub() obj = DirectCast(Create(t, objCulture), Control))
                Dim frm As Form = TryCast(obj, Form)
                If frm Is Nothing Then
                    frm = New Form()
                    frm.Controls.Add(obj)
                End If
                'Disposing closes the window without the closing handlers' prompts.
                Using frm
                    frm.Show()
                    Application.DoEvents()
                End Using
                opened += 1
            Catch ex As Exception
                Dim inner As Exception = If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex)
                failures.Add(strName & ": " & inner.GetType().Name & ": " & inner.Message)
            End Try
        Next
        Assert.True(failures.Count = 0, String.Join(Environment.NewLine, failures))
        Assert.True(opened > 0)
    End Sub

End Class
