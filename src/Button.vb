''' <summary>
''' A user control that shows a bitmap and swaps between three images as the mouse enters, presses,
''' releases and leaves it. The host sets Picture, PictureOver and PictureHit, and then the Load
''' handler or BuildButton sizes the control to ButtonPicture. Mouse handlers on ButtonPicture
''' change its image and re-raise the mouse events under this control's own event names. Of the four
''' storage strings, only the third is read here, as tooltip text.
''' </summary>
Public Class Button
    Inherits System.Windows.Forms.UserControl


    Private Pic As System.Drawing.Bitmap
    Private PicOver As System.Drawing.Bitmap
    Private PicHit As System.Drawing.Bitmap

    ''' <summary>
    ''' These events shadow the inherited ones of the same name and are raised only from the
    ''' ButtonPicture handlers. MouseEnter and MouseLeave pass Nothing as e.
    ''' </summary>
    Public Event MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event MouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event MouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Dim ToolTip1 As New ToolTip

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        ' This assignment is accepted only because SupportsTransparentBackColor was enabled above;
        ' without that style, setting a transparent back color throws.
        Me.BackColor = Color.Transparent
    End Sub


    <System.ComponentModel.Description("PictureOver")> _
    <System.ComponentModel.Category("Appearance")> Public Property PictureOver() As System.Drawing.Bitmap
        Get
            Return PicOver
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            PicOver = Value
        End Set
    End Property
    <System.ComponentModel.Description("PictureHit")> _
    <System.ComponentModel.Category("Appearance")> Public Property PictureHit() As System.Drawing.Bitmap
        Get
            Return PicHit
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            PicHit = Value
        End Set
    End Property
    <System.ComponentModel.Description("Picture")> _
    <System.ComponentModel.Category("Appearance")> Public Property Picture() As System.Drawing.Bitmap
        Get
            Return Pic
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            Pic = Value
        End Set
    End Property
    ''' <summary>
    ''' Each Stor field is public and also wrapped by a property, so both paths read and write the
    ''' same value.
    ''' </summary>
    Public Stor0 As String
    Public Property Storage As String
        Get
            Return Me.Stor0
        End Get
        Set(ByVal value As String)
            Me.Stor0 = value
        End Set
    End Property
    Public Stor1 As String
    Public Property Storage1 As String
        Get
            Return Me.Stor1
        End Get
        Set(ByVal value As String)
            Me.Stor1 = value
        End Set
    End Property
    Public Stor2 As String
    Public Property Storage2 As String
        Get
            Return Me.Stor2
        End Get
        Set(ByVal value As String)
            Me.Stor2 = value
        End Set
    End Property
    Public Stor3 As String
    Public Property Storage3 As String
        Get
            Return Me.Stor3
        End Get
        Set(ByVal value As String)
            Me.Stor3 = value
        End Set
    End Property
    ''' <summary>
    ''' The size is copied from ButtonPicture's current size, so it matches the image only once
    ''' AutoSize is in effect. For example, an 80x24 image gives a control of 82x24.
    ''' </summary>
    Public Sub BuildButton()
        Me.ButtonPicture.Location = New System.Drawing.Point(0, 0)
        Me.ButtonPicture.Image = Pic
        Me.Size = Me.ButtonPicture.Size
        Me.Width = Me.Width + 2
    End Sub
    ''' <summary>
    ''' This holds the cursor position from the last time a tooltip was set, so the tooltip is not
    ''' reassigned while the cursor has not moved.
    ''' </summary>
    Private oldMousePos As Point

    Private Sub ButtonPicture_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPicture.MouseEnter
        ButtonPicture.Image = PicOver
        RaiseEvent MouseEnter(sender, Nothing)
        ' VB treats Nothing as equal to "", so a null or empty Stor2 shows no tooltip. Otherwise
        ' the text is padded with two spaces on each side.
        If Stor2 = "" Then
        Else
            Dim mousePos As New Point(Cursor.Position.X, Cursor.Position.Y)
            If mousePos <> Me.oldMousePos Then
                ToolTip1.SetToolTip(ButtonPicture, "  " & Stor2 & "  ")
            End If
            Me.oldMousePos = Cursor.Position
        End If
    End Sub

    Private Sub ButtonPicture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPicture.MouseDown
        ButtonPicture.Image = PicHit
    End Sub

    Private Sub ButtonPicture_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPicture.MouseUp
        ' This switches back to the hover image rather than Pic, on the assumption that the cursor
        ' is still over the button.
        ButtonPicture.Image = PicOver
        RaiseEvent MouseUp(sender, e)
    End Sub

    Private Sub ButtonPicture_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPicture.MouseLeave
        ButtonPicture.Image = Pic
        RaiseEvent MouseLeave(sender, Nothing)
    End Sub

    Private Sub Button_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The control is hidden while it is resized. DoEvents then processes pending messages
        ' before the control is shown again at its new size.
        Me.Visible = False
        ButtonPicture.Image = Pic
        ButtonPicture.SizeMode = PictureBoxSizeMode.AutoSize
        Me.Size = ButtonPicture.Size

        System.Windows.Forms.Application.DoEvents()
        Me.Visible = True
    End Sub

    Private Sub Button_MouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseEnter

    End Sub
End Class
