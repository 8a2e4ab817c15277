''' <summary>
''' A newsletter template stored in the NEWSLETTERS table through BusinessObject. It holds a name,
''' description, subject, style ID, the document HTML and a UseHTML flag. Name and Description
''' appear in ColumnList as TemplateName and TemplateDescr. The connection string is read from
''' frmMain.objCulture rather than from argCulture.
''' </summary>
Public Class NewsletterTemplate

    Inherits DorvaTor.BusinessObject
    Private Const TABLENAME As String = "NEWSLETTERS"

    Private mstrTemplateName As String
    Private mstrTemplateDescr As String
    Private mstrDocumentHTML As String
    Private mstrStyleID As String
    Private mblnUseHTML As Boolean
    Private mstrSubject As String
    ''' <summary>
    ''' Holds a doctype and an opening html tag only, with no closing tag.
    ''' </summary>
    Private Const HTMLHEADERDECLARATION As String = "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'><html>"

    Public Property Name() As String
        Get
            Name = Me.mstrTemplateName
        End Get
        Set(ByVal Value As String)
            Me.mstrTemplateName = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Description = Me.mstrTemplateDescr
        End Get
        Set(ByVal Value As String)
            Me.mstrTemplateDescr = Value
        End Set
    End Property
    Public Property StyleID() As String
        Get
            StyleID = Me.mstrStyleID
        End Get
        Set(ByVal Value As String)
            Me.mstrStyleID = Value
        End Set
    End Property


    ''' <summary>
    ''' Kept as one string with no HTML check, so the setter stores whatever markup it is given.
    ''' </summary>
    Public Property DocumentHTML() As String
        Get
            DocumentHTML = Me.mstrDocumentHTML
        End Get
        Set(ByVal Value As String)
            Me.mstrDocumentHTML = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain flag; this class does not change DocumentHTML based on it.
    ''' </summary>
    Public Property UseHTML() As Boolean
        Get
            UseHTML = Me.mblnUseHTML
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnUseHTML = Value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Subject = Me.mstrSubject
        End Get
        Set(ByVal Value As String)
            Me.mstrSubject = Value
        End Set
    End Property

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        Me.ColumnList = "TemplateName,TemplateDescr,DocumentHTML,UseHTML,StyleID,Subject"
    End Sub


End Class
