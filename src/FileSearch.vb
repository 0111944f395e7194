Imports System.IO

''' <summary>
''' Walks a folder and its subfolders on the search thread and hands every file that matches one
''' of the patterns to RefForm.AddSong.
''' </summary>
Public Class FileSearch
    Public RefForm As frmMain

    ''' <summary>
    ''' Patterns are separated by semicolons, as in "*.mp3;*.wma". Folder is the folder being
    ''' walked; Nothing starts at FolderPath. A folder that cannot be read is passed over.
    ''' </summary>
    Public Sub Search(ByVal FolderPath As String, ByVal Patterns As String, ByVal Folder As DirectoryInfo)
        If Folder Is Nothing Then Folder = New DirectoryInfo(FolderPath)
        Try
            For Each Pattern As String In Patterns.Split(";"c)
                For Each SongFile As FileInfo In Folder.GetFiles(Pattern)
                    RefForm.AddSong(SongFile)
                Next
            Next
            For Each SubFolder As DirectoryInfo In Folder.GetDirectories()
                Search(FolderPath, Patterns, SubFolder)
            Next
        Catch ex As UnauthorizedAccessException
        Catch ex As IOException
        End Try
    End Sub
End Class
