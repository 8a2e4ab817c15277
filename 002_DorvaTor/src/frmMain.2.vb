' Holds a culture object, a get/set property for the currently visible tab, and a string-keyed
' dictionary of tabs exposed through a read-only property.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend objCulture As New Culture

    Public Property CurrentTab() As tabTabBase
        Get
            Return m_tabCurrentVisibleTab
        End Get
        Set(ByVal value As tabTabBase)
            m_tabCurrentVisibleTab = value
        End Set
    End Property

    Private m_TabbaseCollection As New Generic.Dictionary(Of String, tabTabBase)
    ''' <summary>
    ''' Only the reference is read-only, because the getter returns the field's own dictionary
    ''' instance, so callers can still add, remove or replace tabs in it.
    ''' </summary>
    Public ReadOnly Property tabBaseCollection() As Generic.Dictionary(Of String, tabTabBase)
        Get
            Return m_TabbaseCollection
        End Get
    End Property

End Class
