Imports System
Imports System.Math
Imports System.Threading
Imports HundredMilesSoftware.UltraID3Lib
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewCell
Imports System.ComponentModel
Imports System.Media


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Dim csMusicPlayer As New csMusicLibrary
    Dim CanDrag As Boolean = False
    Dim MusicPath As String = ""
    Dim mp3Count As Integer = 0
    Dim StartupLoad As Boolean = False
    ''' <summary>
    ''' Patterns are separated by semicolons, and each one keeps the "*." prefix, so a new file type
    ''' should be added in the same form.
    ''' </summary>
    Dim MusicExtensions As String = "*.mp3;*.wav;*.wma;*.cda"
    ''' <summary>
    ''' One tag reader is created with the form and shared by every song it reads.
    ''' </summary>
    Dim m_UltraID3 As UltraID3 = New UltraID3()
    Dim CurrentSongIndex As Integer = 0
    Dim TimeChange As Boolean = True
    Dim IsDragging As Boolean = False
    Dim ToolTip1 As New ToolTip()

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base form must be constructed before InitializeComponent adds its controls.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not from the
        ' finalizer, where they may already have been collected.
        If disposing Then
            ' The components container may still be Nothing, so it is checked before it is
            ' disposed.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base cleanup runs whether or not disposing is set, and after the components, so the
        ' form's own resources are released last.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region

End Class
