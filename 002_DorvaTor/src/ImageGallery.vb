Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' Shows a horizontal row of thumbnails in a scrolling panel, one PictureBox per path in Images,
''' each positioned by the matching entry in the locations list.
''' </summary>
Public Class ImageGallery : Inherits System.Windows.Forms.UserControl

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

	''' <summary>
	''' Raised after every LoadImages with the gallery's own list instance, so handlers that change
	''' it change the gallery's list.
	''' </summary>
	Public Event PicturesHaveChanged(ByVal ImagesArray As System.Collections.ArrayList)

	'Local variables
	Dim m_aryImages As New ArrayList
	''' <summary>
	''' Parallel to m_aryImages: entry i is the x offset of image i, so it must be rebuilt whenever
	''' images are added, removed or replaced.
	''' </summary>
	Dim m_aryLocations As New ArrayList
	Dim m_selectedPicbox As PictureBox = Nothing
	Dim m_selectedImage As String = ""
	''' <summary>
	''' Changing the height or width does not move existing thumbnails; offsets are recomputed only
	''' when the image list changes.
	''' </summary>
	Dim m_intImageHeight As Integer = 64
	Dim m_intImageWidth As Integer = 64
	Dim m_intSizeMode As Windows.Forms.PictureBoxSizeMode = PictureBoxSizeMode.CenterImage

	'Public access methods to the class.
	Public ReadOnly Property SelectedImage() As String
		Get
			Return Me.m_selectedImage
		End Get
	End Property

	Public Property ImageSizeMode() As Windows.Forms.PictureBoxSizeMode
		Get
			Return m_intSizeMode
		End Get
		Set(ByVal Value As System.Windows.Forms.PictureBoxSizeMode)
			m_intSizeMode = Value
		End Set
	End Property

	Public Property Images() As System.Collections.ArrayList
		Get
			Return Me.m_aryImages
		End Get
		Set(ByVal Value As System.Collections.ArrayList)
			Me.m_aryImages = Value
			' Only recomputes offsets; nothing is shown until LoadImages is called.
			Me.m_aryLocations = GetImageLocations()
		End Set
	End Property

	Public Sub AddImage(ByVal argFilePath As String)
		Me.m_aryImages.Add(argFilePath)
		Me.m_aryLocations = GetImageLocations()

		Me.LoadImages()
	End Sub

	Public Sub DeleteImage(ByVal argFilePath As String)
		' Removes only the first matching path, since AddImage accepts duplicates.
		Me.m_aryImages.Remove(argFilePath)
		Me.m_aryLocations = GetImageLocations()

		Me.LoadImages()
	End Sub

	Public Property ImageHeight() As Integer
		Get
			Return Me.m_intImageHeight
		End Get
		Set(ByVal Value As Integer)
			Me.m_intImageHeight = Value
		End Set
	End Property

	Public Property ImageWidth() As Integer
		Get
			Return Me.m_intImageWidth
		End Get
		Set(ByVal Value As Integer)
			Me.m_intImageWidth = Value
		End Set
	End Property

	'Private functions to calculate the location to display the pictures 
	Private Function GetImageLocations()
		Me.m_aryLocations.Clear()

		' 5-pixel left margin and 5-pixel gap. With width 64, three images sit at x = 5, 74 and
		' 143.
		Dim intPicLocation As Integer = 5
		Dim i As Long
		For i = 0 To Me.m_aryImages.Count - 1
			Me.m_aryLocations.Add(intPicLocation)
			intPicLocation = intPicLocation + Me.m_intImageWidth + 5
		Next

		Return Me.m_aryLocations
	End Function

	'Load the images into the window
	Public Sub LoadImages()
		' The old boxes and their thumbnails are released before the new ones are made.
		Me.ReleaseResources()
		Me.panelGallery.Controls.Clear()

		Dim i As Long
		For i = 0 To Me.m_aryImages.Count - 1
			ShowImage(CType(Me.m_aryImages.Item(i), String), CType(Me.m_aryLocations.Item(i), Integer))
		Next

		RaiseEvent PicturesHaveChanged(m_aryImages)
	End Sub

	Public Sub ReleaseResources()
		Dim objctlControl As Control
		Dim objPictureBox As PictureBox

		'Find all PictureBox controls Dispose of their resource (Image object).
		' Over a copy: disposing a box takes it out of the panel's collection. GetType Is matches
		' PictureBox exactly, not derived types.
		For Each objctlControl In New ArrayList(Me.panelGallery.Controls)
			If objctlControl.GetType Is GetType(PictureBox) Then
				objPictureBox = CType(objctlControl, PictureBox)
				If objPictureBox.Image IsNot Nothing Then
					objPictureBox.Image.Dispose()
					objPictureBox.Image = Nothing
				End If

				objPictureBox.Dispose()
				objPictureBox = Nothing
			End If
		Next
	End Sub

	Public Sub SaveSingleImage(ByVal ImageIndex As Integer, ByVal DestinationFileName As String)
		Dim objPictureBox As PictureBox

		' The index is the position in the panel, which follows the image list order because
		' LoadImages adds boxes in that order.
		objPictureBox = CType(Me.panelGallery.Controls.Item(ImageIndex), PictureBox)

		'Image's savemethod with file name argument can PRODUCE AN ERROR on general 
		'GDI+ errors. It is a design flaw of the .NET framework because documentation
		'clearly states that this method raises NO EXCEPTION...! (Anyway general errors
		'are caught inside and no exception is raised. Always check out .NET documentation
		'don't trust it completely.)
		' Through a managed stream, whose path MONO_IOMAP maps; libgdiplus would take the name as it is.
		Try
			Using objStream As New FileStream(DestinationFileName, FileMode.Create)
				objPictureBox.Image.Save(objStream, objPictureBox.Image.RawFormat)
			End Using
		Catch ex As Exception

		End Try
	End Sub

	'Display an Image inside the PictureBox of the widnow
	Private Sub ShowImage(ByVal argLocation As String, ByVal xPos As Integer)
		' Neither value is used; GetThumbnailImage only requires them as arguments.
		Dim Callback As Image.GetThumbnailImageAbort = Nothing
		Dim CallbackData As IntPtr
		Dim objPictureBox As New PictureBox

		objPictureBox.Height = Me.m_intImageHeight
		objPictureBox.Width = Me.m_intImageWidth
		objPictureBox.BorderStyle = BorderStyle.FixedSingle
		objPictureBox.Tag = argLocation

		'Takes care of nonexistent files.
		If File.Exists(argLocation) Then
			' The thumbnail is scaled to exactly the box size, so the aspect ratio is not kept.
			objPictureBox.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(argLocation))).GetThumbnailImage(objPictureBox.Width, objPictureBox.Height, Callback, CallbackData)
			ToolTip1.SetToolTip(objPictureBox, argLocation)
		Else
			' Size mode matters only for the placeholder, since real thumbnails already match the
			' box.
			objPictureBox.SizeMode = Me.ImageSizeMode
			objPictureBox.Image = My.Resources.noimage
			ToolTip1.SetToolTip(objPictureBox, argLocation & " cannot be loaded")
		End If

		' Adding fires panelGallery_ControlAdded, so after LoadImages the last box is the selected
		' one.
		Me.panelGallery.Controls.Add(objPictureBox)
		objPictureBox.Location = New System.Drawing.Point(xPos, objPictureBox.Location.Y)

		'Ads PictureBox Click event
		AddHandler objPictureBox.Click, AddressOf Me.PicBoxClick
	End Sub

	'Highlight the clicked picturebox if any clicked on
	Private Sub PicBoxClick(ByVal sender As Object, ByVal e As System.EventArgs)
		Me.SuspendLayout()

		Dim objPictureBox As PictureBox
		' Assumes the panel holds only PictureBoxes; any other control here would fail the cast.
		For Each objPictureBox In Me.panelGallery.Controls
			objPictureBox.BorderStyle = BorderStyle.None
		Next

		objPictureBox = CType(sender, PictureBox)
		objPictureBox.BorderStyle = BorderStyle.FixedSingle

		'Store the selection as the selectedpicturebox and externally available variable of this control
		m_selectedPicbox = objPictureBox
		' The path itself, also for a missing file, so the selection can be deleted.
		m_selectedImage = CStr(objPictureBox.Tag)

		Me.ResumeLayout()
	End Sub

	Private Sub panelGallery_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles panelGallery.ControlAdded
		Dim objPictureBox As New PictureBox

		'Only activate this event if the added control was a Picturebox
		If e.Control.GetType Is objPictureBox.GetType() Then
			For Each objPictureBox In Me.panelGallery.Controls
				objPictureBox.BorderStyle = BorderStyle.None
			Next

			objPictureBox = CType(e.Control, PictureBox)
			objPictureBox.BorderStyle = BorderStyle.FixedSingle

			'Store the selection as the selectedpicturebox and externally available variable of this control
			m_selectedPicbox = objPictureBox
			m_selectedImage = CStr(objPictureBox.Tag)
		End If
	End Sub

End Class
