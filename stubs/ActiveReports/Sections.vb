' Plain stand-in for ActiveReports 3 (DataDynamics.ActiveReports): the sections of a report (report
' header/footer, page header/footer, group header/footer, detail), their control lists, the report's
' section list and its named fields, and the page settings.

Public Enum NewPage
    None
    Before
    After
    BeforeAfter
End Enum

Public Class ControlCollection
    Inherits System.Collections.ObjectModel.Collection(Of ARControl)

    Public Sub AddRange(ByVal controls As ARControl())
        For Each objControl As ARControl In controls
            Add(objControl)
        Next
    End Sub
End Class

Public MustInherit Class Section
    Public Property Name As String = ""
    Public Property Height As Single
    Public Property Visible As Boolean = True
    Public Property BackColor As Color = Color.Transparent
    Public Property KeepTogether As Boolean
    Public Property ColumnSpacing As Single
    Public Property NewPage As NewPage = NewPage.None
    Public ReadOnly Property Controls As New ControlCollection

    Public Event Format As EventHandler

    Friend Sub OnFormat()
        RaiseEvent Format(Me, EventArgs.Empty)
    End Sub

    ' The section grows to hold its lowest control.
    Friend Function PrintHeight() As Single
        Dim sngHeight As Single = Height
        For Each objControl As ARControl In Controls
            If objControl.Visible Then sngHeight = Math.Max(sngHeight, objControl.Location.Y + objControl.Size.Height)
        Next
        Return sngHeight
    End Function
End Class

Public Class ReportHeader
    Inherits Section
End Class

Public Class ReportFooter
    Inherits Section
End Class

Public Class PageHeader
    Inherits Section
End Class

Public Class PageFooter
    Inherits Section
End Class

Public Class Detail
    Inherits Section
End Class

' Starts a new group each time the value of its DataField changes from one row to the next.
Public Class GroupHeader
    Inherits Section

    Public Property DataField As String = ""
End Class

Public Class GroupFooter
    Inherits Section
End Class

Public Class SectionCollection
    Inherits System.Collections.ObjectModel.Collection(Of Section)
End Class

Public Class Field
    Public Property Name As String = ""
    Public Property Value As Object
End Class

Public Class FieldCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of String, Field)

    Public Sub New()
        MyBase.New(StringComparer.OrdinalIgnoreCase)
    End Sub

    ' Adding a name that is already there keeps the field it has.
    Public Overloads Function Add(ByVal name As String) As Field
        If Contains(name) Then Return Item(name)
        Dim objField As New Field With {.Name = name}
        Add(objField)
        Return objField
    End Function

    Protected Overrides Function GetKeyForItem(ByVal item As Field) As String
        Return item.Name
    End Function
End Class

Public Class Margins
    Public Property Left As Single = 1
    Public Property Right As Single = 1
    Public Property Top As Single = 1
    Public Property Bottom As Single = 1
End Class

Public Class PageSettings
    Public ReadOnly Property Margins As New Margins
    Public Property PaperHeight As Single = 11
    Public Property PaperWidth As Single = 8.5!
    Public Property Orientation As Document.PageOrientation = Document.PageOrientation.Default
End Class
