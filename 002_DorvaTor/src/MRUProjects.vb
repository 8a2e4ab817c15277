''' <summary>
''' Holds five recent-project slots as separate properties, each a ProjectFile. Nothing here orders
''' the slots, shifts them when a project is opened or keeps their paths distinct.
''' </summary>
Public Class MRUProjects

    Public Sub New()


    End Sub

    ''' <summary>
    ''' Every slot starts as its own new ProjectFile with an empty Name and Path, so a slot on a
    ''' fresh instance never reads as Nothing, though a setter can still store Nothing.
    ''' </summary>
    Private mobjRecentProject1 As New ProjectFile
    Private mobjRecentProject2 As New ProjectFile
    Private mobjRecentProject3 As New ProjectFile
    Private mobjRecentProject4 As New ProjectFile
    Private mobjRecentProject5 As New ProjectFile

    ''' <summary>
    ''' The setters store the given reference, so later changes made through that object show up in
    ''' the slot.
    ''' </summary>
    Public Property RecentProject1() As ProjectFile
        Get
            RecentProject1 = mobjRecentProject1
        End Get
        Set(ByVal Value As ProjectFile)
            mobjRecentProject1 = Value
        End Set
    End Property

    Public Property RecentProject2() As ProjectFile
        Get
            RecentProject2 = mobjRecentProject2
        End Get
        Set(ByVal Value As ProjectFile)
            mobjRecentProject2 = Value
        End Set
    End Property

    Public Property RecentProject3() As ProjectFile
        Get
            RecentProject3 = mobjRecentProject3
        End Get
        Set(ByVal Value As ProjectFile)
            mobjRecentProject3 = Value
        End Set
    End Property
    Public Property RecentProject4() As ProjectFile
        Get
            RecentProject4 = mobjRecentProject4
        End Get
        Set(ByVal Value As ProjectFile)
            mobjRecentProject4 = Value
        End Set
    End Property

    Public Property RecentProject5() As ProjectFile
        Get
            RecentProject5 = mobjRecentProject5
        End Get
        Set(ByVal Value As ProjectFile)
            mobjRecentProject5 = Value
        End Set
    End Property

End Class
