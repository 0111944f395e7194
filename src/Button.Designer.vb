<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Button
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonPicture As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonPicture = New System.Windows.Forms.PictureBox
        CType(Me.ButtonPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonPicture
        '
        Me.ButtonPicture.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPicture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPicture.Location = New System.Drawing.Point(0, 0)
        Me.ButtonPicture.Name = "ButtonPicture"
        Me.ButtonPicture.Size = New System.Drawing.Size(59, 30)
        Me.ButtonPicture.TabIndex = 191
        Me.ButtonPicture.TabStop = False
        '
        'Button
        '
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.ButtonPicture)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "Button"
        Me.Size = New System.Drawing.Size(66, 34)
        CType(Me.ButtonPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
