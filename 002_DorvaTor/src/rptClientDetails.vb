' Declares the layout controls and class-level state for an ActiveReports report that implements
' IDynamicReport. Page header, detail and page footer sections hold labels, text boxes, pictures,
' a line, a shape, a page break and a ReportInfo control. Dispose releases the designer component
' container before handing off to the ActiveReport3 base class. The class-level fields hold a
' DataAccess object, an OleDbDataReader, a from/to date pair and a flag that together carry
' data-source and filter settings at class scope.
#Region " Imports "

Imports System.Data.OleDb

#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptClientDetails
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Implements IDynamicReport

#Region " Designer-Generated Code "

    ''' <summary>
    ''' Container for designer-created components. It can stay Nothing when the designer adds none,
    ''' which is why Dispose tests it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'ActiveReports overrides Dispose to clean up
    'the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call and False when running from a
        ' finalizer. Managed components are released only in the first case, because during
        ' finalization they may already have been collected.
        If disposing Then
            ' Guards the Nothing case described above. Calling Dispose on a Nothing container
            ' would throw a NullReferenceException.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base report always frees its own resources. It comes after
        ' the component cleanup so that child components are released before the report itself.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The three band sections are Private, while the controls below are Friend. Declaring
    ''' everything WithEvents lets handlers in this class attach through Handles clauses without
    ''' explicit AddHandler calls.
    ''' </summary>
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Friend gives code in the same assembly read and write access to these controls, for example
    ''' to set text or visibility before or while the report runs.
    ''' </summary>
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' A ReportInfo control, a different type from the TextBox controls. ActiveReports fills it
    ''' from report-level information, such as run time or page numbers, rather than from a data
    ''' field.
    ''' </summary>
    Friend WithEvents dtmRunTime As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtClientName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAddress1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAddress2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCity As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtProvState As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTelephone As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtClientNum As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPostcode As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    Friend WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture
    Friend WithEvents txtEmail As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCountry As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCellular As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDateOfBirth As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtSalary As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPayFreq As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtIsActive As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtIsHotProspect As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label14 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label15 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label18 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label19 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label20 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label21 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label22 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label23 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label24 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label25 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label26 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label27 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label28 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label29 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label30 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label31 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label32 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label33 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label34 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label16 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label17 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label35 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label36 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label37 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label38 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label39 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label40 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label41 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label42 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label43 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label44 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label45 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label46 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label47 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label48 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label49 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label50 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label51 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label52 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label53 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label54 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label55 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label56 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPurchasePrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPurchaseNotes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label74 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPlanningToSell As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMLSNum As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' A PageBreak forces the following content onto a new page at the point where it sits in its
    ''' section.
    ''' </summary>
    Friend WithEvents PageBreak1 As DataDynamics.ActiveReports.PageBreak
    Friend WithEvents Label75 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtBuyerNotes As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' The custom fields come in label/text-box pairs: five lblCustomText/txtCustomText pairs and
    ''' three lblCustomDate/txtCustomDate pairs. Because the labels are Friend, their captions can
    ''' be changed by code in this assembly. Keep each pair's number in step when adding or removing
    ''' fields.
    ''' </summary>
    Friend WithEvents lblCustomText1 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomText2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustomText2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomText3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustomText3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomText4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustomText4 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomText5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustomText5 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomText1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustomDate1 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomDate1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustomDate2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomDate2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCustomDate3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomDate3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label76 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOtherNotes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label77 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label78 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtFax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label79 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCompanyEmployer As DataDynamics.ActiveReports.TextBox
#End Region

#Region " Class-level Declarations "

    ''' <summary>
    ''' Held at class scope, so the object outlives any single method call on the report.
    ''' </summary>
    Private mobjDA As DataAccess
    ''' <summary>
    ''' An OleDbDataReader is forward-only and read-only. Its connection stays busy until the reader
    ''' is closed, so the reader must be closed before that connection can run another command.
    ''' </summary>
    Private mobjDR As OleDbDataReader

    ''' <summary>
    ''' Both fields are declared on one line as Date. As value types they start at Date's minimum
    ''' value until assigned, not at Nothing.
    ''' </summary>
    Private mdtmSelectedFromDate As Date, mdtmSelectedToDate As Date
    ''' <summary>
    ''' A Boolean field defaults to False. Until it is set, any code keyed on it treats the date
    ''' filter as off, regardless of the two date fields.
    ''' </summary>
    Private mblnApplyDateFilter As Boolean

#End Region

End Class
