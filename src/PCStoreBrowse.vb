' Lets the user pick an .XML file from the XMLFiles folder beside the running program, filtered by
' the text typed in txtFilter. Loading the form and the filter button both run ShowFiles, which
' builds the folder path, creates the folder if it is absent, and refills the list. The caller
' reads the public fields after the form closes. msFileName holds the chosen name, msFilePath
' holds the folder, and mbAddNew says the user asked to add a new file.
Imports System.IO

Public Class PCStoreBrowse

    ''' <summary>
    ''' An empty msFileName after closing means no file was chosen, as after Cancel or with nothing
    ''' selected.
    ''' </summary>
    Public msFileName As String = ""
    Public msFilePath As String = ""
    Public mbAddNew As Boolean = False

    Private Const FILE_EXT As String = ".XML"
    Private Const FILES_FOLDER As String = "\XMLFiles\"

    Private Sub Browse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowFiles()

    End Sub

    Private Sub ListBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.GotFocus
        ' Enter acts as OK while the list has focus; txtFilter_Click switches Enter to the filter
        ' button instead.
        Me.AcceptButton = butOK
    End Sub

    Private Sub ListBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        ' A double-click closes the form with the current selection, the same as OK.
        Me.Close()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Set a file
        Try
            ' SelectedItem is Nothing after the list is cleared; the catch then clears the file
            ' name, so OK with nothing selected picks no file.
            msFileName = ListBox1.SelectedItem.ToString
        Catch
            msFileName = ""
        End Try
    End Sub

    Private Sub PopulateFiles(ByVal inPath As String)
        Dim objDir As New DirectoryInfo(inPath)
        Dim f As FileInfo
        Dim intQty As Integer
        intQty = 0
        Try
            ' Fill the Listbox
            ListBox1.Items.Clear()
            ' The filter text is wrapped in wildcards, so "abc" becomes "*abc*", and an empty
            ' filter lists every file.
            For Each f In objDir.GetFiles("*" & txtFilter.Text & "*")
                ' The ordinal check is case-sensitive, so "a.xml" is left out and only names
                ' ending in upper-case ".XML" are listed.
                If f.Name.EndsWith(FILE_EXT, StringComparison.Ordinal) Then
                    ListBox1.Items.Add(f.Name)
                    intQty += 1
                End If
            Next
            ' Set Filepath
            msFilePath = inPath

            ' It must allow to add a new file
            If intQty = 0 Then
                ' With no matching files, answering Yes sets mbAddNew and closes the form.
                If MsgBox("There are no files to show for this search, do you want to add a new one?", _
                    MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
                    mbAddNew = True
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ' On failure the error is shown, and the list stays cleared if it was already emptied.
            MessageBox.Show("Cannot list files of " & inPath & ": " & ex.ToString())
        End Try
    End Sub

    ' Populate the control with the file belonging to the XML files folder
    Private Sub ShowFiles()
        Dim path As String = GetXMLFileFolder("")
        MakeFolder(path)
        PopulateFiles(path)

    End Sub

    Private Sub MakeFolder(ByVal inPath As String)
        If Not Directory.Exists(inPath) Then
            Directory.CreateDirectory(inPath)
        End If
    End Sub

    Private Sub butFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFilter.Click
        ShowFiles()
    End Sub

    Public Function GetXMLFileFolder(Optional ByVal inFileName As String = "") As String

        ' The folder comes from the first module's full path, so "C:\App\x.exe" gives
        ' "C:\App\XMLFiles\", and "Store" gives "C:\App\XMLFiles\Store.XML".
        Dim strAssembly = System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName
        Dim Fpath As String = System.IO.Path.GetDirectoryName(strAssembly) & FILES_FOLDER
        ' Add filename if provided
        If inFileName <> "" Then Fpath &= inFileName & FILE_EXT
        Return Fpath

    End Function

    Private Sub txtFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.Click
        Me.AcceptButton = butFilter
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' Return to PCStoreIT file selected
        Me.Close()
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        ' The name is cleared before closing so the caller sees that no file was chosen.
        msFileName = ""
        Me.Close()
    End Sub
End Class
