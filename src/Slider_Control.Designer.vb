<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Slider_Control
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Slider_Control))
        Me.PicSlider = New System.Windows.Forms.PictureBox
        CType(Me.PicSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicSlider
        '
        Me.PicSlider.BackColor = System.Drawing.Color.Black
        Me.PicSlider.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicSlider.Image = CType(resources.GetObject("PicSlider.Image"), System.Drawing.Image)
        Me.PicSlider.Location = New System.Drawing.Point(12, 45)
        Me.PicSlider.Name = "PicSlider"
        Me.PicSlider.Size = New System.Drawing.Size(6, 8)
        Me.PicSlider.TabIndex = 5
        Me.PicSlider.TabStop = False
        '
        'Slider_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Controls.Add(Me.PicSlider)
        Me.DoubleBuffered = True
        Me.Name = "Slider_Control"
        Me.Size = New System.Drawing.Size(32, 94)
        CType(Me.PicSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicSlider As System.Windows.Forms.PictureBox

End Class
