' Runs a single-window record keeper that loads one XML file into a DataSet and shows one row of
' its first table at a time in four text boxes: title, ID, entry date and description. msFileName
' doubles as the open-file flag: navigation, editing and search routines do nothing unless it is
' non-empty, and CloseFile empties it along with the DataSet. ShowCurrentRow copies row
' mnCurrentRow into the boxes and SaveCurrentRow copies the boxes back, so moving between rows
' saves the boxes before mnCurrentRow changes. Edits set mbFilechanged, and only SaveFile, SaveAs
' and MakeNewDataSet write the XML file to disk. Menu and toolbar handlers save as needed and then
' hand off to these routines.
Imports System.IO

Public Class PCStoreMain
    '-------------------------------------------------------
    ' Misc Attributes
    '-------------------------------------------------------
    Private mdsFilesDataSet As New DataSet
    ''' <summary>
    ''' Full path of the open XML file. An empty string means no file is open, and routines check it
    ''' before touching mdsFilesDataSet, which CloseFile sets to Nothing.
    ''' </summary>
    Private msFileName As String = ""
    ''' <summary>
    ''' Zero-based index of the record shown in the text boxes, taken from the rows of table
    ''' TABLE_INDEX; e.g. index 2 appears in the title as record 3.
    ''' </summary>
    Private mnCurrentRow As Integer = 0
    ''' <summary>
    ''' Last text searched for. It starts as Nothing, which VB compares equal to "", so the first
    ''' Find Next prompts for a term; after that it prefills the Find prompt and is the term Find
    ''' Next reuses.
    ''' </summary>
    Private msSearchText As String

    ''' <summary>
    ''' Set when SaveCurrentRow, AddRow or DeleteCurrentRow change the data, and cleared by each
    ''' write to disk and by CloseFile. SaveFile writes nothing while it is False.
    ''' </summary>
    Private mbFilechanged As Boolean = False
    '-------------------------------------------------------
    ' Constants
    '-------------------------------------------------------
    Const TITLE_TEXT As String = "StoreIt "
    ''' <summary>
    ''' Records live in the first table of the DataSet, both for files read with ReadXml and for the
    ''' table MakeNewDataSet builds.
    ''' </summary>
    Const TABLE_INDEX As Integer = 0
#Region "Enums"
    ''' <summary>
    ''' Column ordinals, not names: Title is 0, ID 1, EntryDate 2, Description 3. A file that is
    ''' read must hold its fields in this order, and MakeNewDataSet adds four unnamed columns to
    ''' match.
    ''' </summary>
    Private Enum COLUMN
        Title
        ID
        EntryDate
        Description
    End Enum
    ''' <summary>
    ''' Selects the operation in TextAction; nothing else reads the numeric values.
    ''' </summary>
    Private Enum Action
        Cut = 1
        Paste = 2
        All = 3
        Copy = 4
    End Enum
#End Region

#Region "Form Functions"

    ''' <summary>
    ''' Builds the caption from the one-based record position and the row count; e.g. mnCurrentRow 2
    ''' in a five-row table with msFileName notes.xml gives "StoreIt 3 of 5 in notes.xml". The
    ''' DataSet is read only when a file name is set, because CloseFile clears the name before
    ''' calling here.
    ''' </summary>
    Private Sub SetFormTitle()
        'put the database name on the title bar
        '-------------------------------------------------------
        ' set the title of the form to indicate the file loaded
        '-------------------------------------------------------

        If msFileName <> "" Then
            Me.Text = TITLE_TEXT & (mnCurrentRow + 1).ToString & " of " & mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Count & " in " & msFileName
        Else
            Me.Text = TITLE_TEXT & " No file open"
        End If

    End Sub


    ''' <summary>
    ''' Shows the browse form modally, then reads the file name, path and add-new choice left in its
    ''' fields. A chosen name closes the current file without saving, so callers run SaveFile first.
    ''' If no name was chosen, a new file is made only when mbAddNew is set; otherwise nothing
    ''' changes.
    ''' </summary>
    Private Sub OpenNewFile()
        'open a new FileName
        Dim oBrowse As New PCStoreBrowse
        oBrowse.ShowDialog()
        oBrowse.Hide()
        Show()
        If oBrowse.msFileName <> "" Then
            ' CloseFile empties msFileName, so it must run before the new path is stored.
            CloseFile()
            ' Path and name are joined with no separator added between them.
            msFileName = oBrowse.msFilePath & oBrowse.msFileName
            Call OpenFile(msFileName)
            Call EnableEditing(True)

        Else
            If oBrowse.mbAddNew Then
                Call MakeNewFile()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Replaces the DataSet with the file's contents and shows the first row. On a read error
    ''' CloseFile empties msFileName, so the ShowCurrentRow call that follows does nothing.
    ''' </summary>
    Private Sub OpenFile(ByVal inFile As String)


        mdsFilesDataSet = Nothing
        mdsFilesDataSet = New DataSet


        Try
            mdsFilesDataSet.ReadXml(inFile)
        Catch ex As Exception
            ' A file that is not well-formed XML is reported and left closed.
            MsgBox("Error while reading " & inFile, MsgBoxStyle.Critical, "Error")
            CloseFile()
        End Try

        mnCurrentRow = 0
        ShowCurrentRow()


    End Sub

    ''' <summary>
    ''' Builds an empty store in memory and writes it straight to msFileName so the file exists on
    ''' disk. msFileName must already hold the target path.
    ''' </summary>
    Private Sub MakeNewDataSet()
        Dim drDataRow As DataRow

        mdsFilesDataSet = Nothing
        mdsFilesDataSet = New DataSet


        ' Tables.Add() and Columns.Add() with no arguments create a table and columns with default
        ' names; only the column positions matter to COLUMN.
        mdsFilesDataSet.Tables.Add()

        mdsFilesDataSet.Tables(TABLE_INDEX).Columns.Add()
        mdsFilesDataSet.Tables(TABLE_INDEX).Columns.Add()
        mdsFilesDataSet.Tables(TABLE_INDEX).Columns.Add()
        mdsFilesDataSet.Tables(TABLE_INDEX).Columns.Add()

        drDataRow = mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Add

        ' Empty strings rather than DBNull, so SaveCurrentRow takes its compare-and-update branch
        ' for this row, and ShowCurrentRow fills in the date and ID defaults.
        drDataRow(COLUMN.Title) = ""
        drDataRow(COLUMN.Description) = ""
        drDataRow(COLUMN.EntryDate) = ""
        drDataRow(COLUMN.ID) = ""
        mnCurrentRow = 0
        mdsFilesDataSet.WriteXml(msFileName)
    End Sub

    ''' <summary>
    ''' Resets the form and state to "no file open" without writing anything; unsaved edits are lost
    ''' unless SaveFile ran first.
    ''' </summary>
    Private Sub CloseFile()
        txtID.Text = ""
        txtTitle.Text = ""
        txtDate.Text = ""
        txtDesc.Text = ""
        msFileName = ""
        mnCurrentRow = 0
        mdsFilesDataSet = Nothing
        mbFilechanged = False
        EnableEditing(False)
        SetFormTitle()
    End Sub

    ''' <summary>
    ''' Copies the text boxes into the current row, then writes the file only when one is open and
    ''' mbFilechanged is set. With inPrompt True the user is asked first, and answering No leaves
    ''' the flag set, so the next SaveFile asks again. With False it writes without asking.
    ''' </summary>
    Private Sub SaveFile(Optional ByVal inPrompt As Boolean = True)
        SaveCurrentRow()
        If msFileName <> "" Then
            If mbFilechanged Then
                If inPrompt Then
                    If MessageBox.Show("The Database file has changed do you want to save it?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        mdsFilesDataSet.WriteXml(msFileName)
                        mbFilechanged = False
                    End If
                Else
                    mdsFilesDataSet.WriteXml(msFileName)
                    mbFilechanged = False
                End If
            End If
        End If
    End Sub

#End Region

#Region "Row Editing"

    ''' <summary>
    ''' Copies row mnCurrentRow into the text boxes. An empty stored date (DBNull gives "" through
    ''' ToString) shows the current time, and an empty ID shows the one-based row number plus that
    ''' date; e.g. a blank fifth row shows "5: " followed by the date text. The date box is filled
    ''' first because the ID default reads it.
    ''' </summary>
    Private Sub ShowCurrentRow()
        Try
            If msFileName.Trim <> "" Then
                txtDate.Text = GetDefaultData(mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.EntryDate).ToString(), Now.ToString)
                txtID.Text = GetDefaultData(mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.ID).ToString(), (mnCurrentRow + 1).ToString & ": " & txtDate.Text)
                txtTitle.Text = mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Title).ToString
                txtDesc.Text = mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Description).ToString
                ' A record with a title puts the caret at the end of the description, ready to
                ' append; an untitled record sends focus to the title instead.
                If txtTitle.Text <> "" Then
                    txtDesc.Focus()
                    txtDesc.SelectionStart = txtDesc.Text.Length
                Else
                    txtTitle.Focus()
                End If
                SetFormTitle()
            End If
        Catch
            MsgBox("Error while showing record", MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Returns inFirstValue unless it is the empty string, in which case it returns inSecondValue.
    ''' </summary>
    Private Function GetDefaultData(ByVal inFirstValue As String, ByVal inSecondValue As String)
        If inFirstValue <> "" Then
            Return inFirstValue
        Else
            Return inSecondValue
        End If
    End Function

    ''' <summary>
    ''' Saves the shown record and moves forward one row. On the last row it calls AddRow instead,
    ''' which appends a row only when the title is filled in; otherwise the same last row is shown
    ''' again.
    ''' </summary>
    Private Sub NextRow()

        If msFileName <> "" Then
            SaveCurrentRow()
            If mnCurrentRow < (mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Count - 1) Then
                mnCurrentRow += 1
            Else
                AddRow()
            End If
            ShowCurrentRow()
        End If

    End Sub

    ''' <summary>
    ''' Stops at row 0 and does not save the shown record itself; tsPrev_Click calls SaveCurrentRow
    ''' before calling this.
    ''' </summary>
    Private Sub PrevRow()
        If msFileName <> "" Then
            If mnCurrentRow > 0 Then mnCurrentRow -= 1
            ShowCurrentRow()
        End If

    End Sub

    ''' <summary>
    ''' Copies the four text boxes back into row mnCurrentRow.
    ''' </summary>
    Private Sub SaveCurrentRow()
        Try

            If msFileName.Trim <> "" Then
                ' A DBNull title marks a row that AddRow just appended, or one whose file lacked
                ' the field. All four fields are written and the file is marked changed.
                If mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Title) Is System.DBNull.Value Then
                    mbFilechanged = True
                    mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Title) = txtTitle.Text
                    mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.ID) = txtID.Text
                    mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.EntryDate) = txtDate.Text
                    mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Description) = txtDesc.Text
                Else
                    ' For an existing row, only a change to the title or description marks the
                    ' file changed. ID and date are written on every call but never set the flag
                    ' by themselves.
                    If Not mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Title) = txtTitle.Text Then
                        mbFilechanged = True
                        mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Title) = txtTitle.Text
                    End If
                    mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.ID) = txtID.Text
                    mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.EntryDate) = txtDate.Text
                    If Not mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Description).ToString = txtDesc.Text Then
                        mbFilechanged = True
                        mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow)(COLUMN.Description) = txtDesc.Text
                    End If
                End If
            End If
        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Saves under a new name at whatever path PCStoreBrowse.GetXMLFileFolder builds from it, and
    ''' switches msFileName so later saves go there. An empty reply, which InputBox also returns on
    ''' Cancel, leaves everything unchanged.
    ''' </summary>
    Private Sub SaveAs()
        SaveCurrentRow()
        If msFileName <> "" Then
            Dim sFileName As String = ""
            sFileName = InputBox("Type the name of the file only, no extension or path required", "File Name")
            If sFileName <> "" Then
                Dim oBrowse As New PCStoreBrowse
                msFileName = oBrowse.GetXMLFileFolder(sFileName)
                mdsFilesDataSet.WriteXml(msFileName)
                mbFilechanged = False
                SetFormTitle()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends a blank row and shows it, but only when the current record has a title, so empty
    ''' records cannot be chained. The new row's fields are DBNull, so ShowCurrentRow fills in date
    ''' and ID defaults and the next SaveCurrentRow writes all four fields.
    ''' </summary>
    Private Sub AddRow()
        SaveCurrentRow()

        If msFileName.Trim <> "" Then

            If txtTitle.Text <> "" Then
                mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Add()
                mnCurrentRow = mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Count - 1
                ShowCurrentRow()
                mbFilechanged = True
            Else
                MsgBox("Please add a title to this record before adding another record", MsgBoxStyle.Critical, "Warning")
            End If
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the shown row and marks the file changed. When the index then
    ''' equals Rows.Count it steps back one to stay in range; e.g. with 4 rows left after deleting
    ''' index 4, index 3 is shown.
    ''' </summary>
    Private Sub DeleteCurrentRow()
        If msFileName.Trim <> "" Then
            If MsgBox("Are you sure you want to delete the current record?", MsgBoxStyle.YesNo, "Question") = MsgBoxResult.Yes Then
                mdsFilesDataSet.Tables(TABLE_INDEX).Rows(mnCurrentRow).Delete()
                If mnCurrentRow = mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Count Then
                    mnCurrentRow -= 1
                End If
                mbFilechanged = True
                ShowCurrentRow()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Offers to save the current file, then asks for a bare name; an empty reply leaves the
    ''' current file open.
    ''' </summary>
    Private Sub MakeNewFile()
        SaveFile(True)
        Dim sFileName As String = ""

        sFileName = InputBox("Enter a name for the file, no path or extension required", "File Name")
        If sFileName <> "" Then
            ' Order matters here. CloseFile disables editing and clears msFileName, so editing is
            ' re-enabled and the new path is set afterwards, and MakeNewDataSet needs that path to
            ' write the file.
            CloseFile()
            EnableEditing(True)
            Dim oBrowse As New PCStoreBrowse
            msFileName = oBrowse.GetXMLFileFolder(sFileName)
            MakeNewDataSet()
            ShowCurrentRow()
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, removes the open file from disk, discards the in-memory data without
    ''' saving it, and opens the browse form to pick another file.
    ''' </summary>
    Private Sub DeleteCurrentDB()

        If msFileName <> "" Then
            If MsgBox("Are you sure you want to delete the database " & msFileName, MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.Yes Then
                File.Delete(msFileName)
                CloseFile()
                EnableEditing(False)
                OpenNewFile()
            End If
        End If
    End Sub

#End Region

#Region "CopyPastCutText"

    ''' <summary>
    ''' Applies one clipboard or selection action to inTextBox. Cut copies the selection and then
    ''' clears it; Paste replaces the selection only when the clipboard holds text. Any exception,
    ''' for example an unavailable clipboard, is swallowed.
    ''' </summary>
    Private Sub TextAction(ByVal inTextBox As TextBox, ByVal inAction As Action)

        Try
            Select Case inAction
                Case Action.All
                    inTextBox.SelectAll()
                Case Action.Copy
                    Clipboard.SetDataObject(inTextBox.SelectedText)
                Case Action.Cut
                    Clipboard.SetDataObject(inTextBox.SelectedText)
                    inTextBox.SelectedText = ""
                Case Action.Paste
                    Dim d As IDataObject = Clipboard.GetDataObject()
                    If (d.GetDataPresent(DataFormats.Text) = True) Then
                        inTextBox.SelectedText = CStr(d.GetData(DataFormats.Text))
                    End If
            End Select
        Catch

        End Try

    End Sub

    ' Gets the text box that currently has input focus.
    Private Function GetActiveTextBox() As TextBox


        ' Whenever the title does not have focus, the description box is returned, even if some
        ' other control holds focus.
        If txtTitle.Focused Then Return txtTitle
        Return txtDesc
    End Function

#End Region

#Region "Find"
    ''' <summary>
    ''' Always searches from row 0, so it shows the first matching record, and the prompt is
    ''' prefilled with the last term. The term is kept even when nothing matches, so Find Next
    ''' reuses it.
    ''' </summary>
    Private Sub FindText()
        'finds a string in the current file
        SaveCurrentRow()
        If msFileName.Trim <> "" Then
            Dim sSearchString As String = InputBox("Enter the text you wish to find in the Title or Desc fields.", "Please Enter Find", msSearchText)
            If sSearchString <> "" Then
                msSearchText = sSearchString
                If Not Find(sSearchString) Then
                    MsgBox("Cant find: '" & msSearchText & "'")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans rows from inCurrentRow to the end and stops at the first row IsTextInRow accepts; that
    ''' row becomes current and is shown. Returns False when no row matches, leaving mnCurrentRow
    ''' unchanged, and also when no file is open, since a Function that reaches its end returns the
    ''' Boolean default.
    ''' </summary>
    Private Function Find(ByVal inText As String, Optional ByVal inCurrentRow As Integer = 0) As Boolean
        'try to find a string from the passed row
        If msFileName.Trim <> "" Then
            Dim nRow As Integer

            Dim bFoundIt As Boolean = False
            Dim bFoundOne As Boolean = False
            nRow = inCurrentRow
            Do While nRow <= (mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Count - 1) And Not bFoundIt
                bFoundIt = IsTextInRow(inText, nRow)
                If bFoundIt Then
                    mnCurrentRow = nRow
                    bFoundOne = True
                    ShowCurrentRow()
                End If
                nRow += 1
            Loop
            Return bFoundOne

        End If
    End Function

    ''' <summary>
    ''' True when inText occurs in the title or description of row inRow. ID and date are not
    ''' searched, and a row past the end gives False. IndexOf is case-sensitive, so "net" does not
    ''' match "Network".
    ''' </summary>
    Private Function IsTextInRow(ByVal inText As String, ByVal inRow As Integer) As Boolean
        'check if the string is in the passed row
        Dim sTitle As String = ""
        Dim sDesc As String = ""
        Dim bFoundIt As Boolean = False
        If inRow <= (mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Count - 1) Then
            sTitle = mdsFilesDataSet.Tables(TABLE_INDEX).Rows(inRow)(COLUMN.Title).ToString
            sDesc = mdsFilesDataSet.Tables(TABLE_INDEX).Rows(inRow)(COLUMN.Description).ToString

            If sTitle.IndexOf(inText) <> -1 Then
                bFoundIt = True
            ElseIf sDesc.IndexOf(inText) <> -1 Then
                bFoundIt = True
            End If
        End If
        Return bFoundIt
    End Function

    ''' <summary>
    ''' Searches from the row after the current one, and wraps to search from row 0 when that finds
    ''' nothing. E.g. with five rows, index 3 current and the only match at index 1, the first pass
    ''' checks only index 4 and the second finds index 1. Only a first use prompts; later calls
    ''' reuse msSearchText, which FindText changes.
    ''' </summary>
    Private Sub FindNextText()
        'finds the next occurence of a string and if it reaches the last row it loops back to the top
        SaveCurrentRow()
        If msFileName.Trim <> "" Then
            Dim sSearchString As String = ""
            'If the user has not previously searched prompt for a search string 
            If msSearchText = "" Then
                sSearchString = InputBox("Enter the text you wish to find in the Title or Desc fields.", "Please Enter Find")
            Else
                sSearchString = msSearchText
            End If
            If sSearchString <> "" Then
                msSearchText = sSearchString
                If Not Find(sSearchString, (mnCurrentRow + 1)) Then
                    If Not Find(sSearchString, 0) Then
                        MsgBox("Cant find: '" & msSearchText & "'")
                    End If
                End If


            End If
        End If
    End Sub

#End Region

#Region "Form and Control Modification"

    ''' <summary>
    ''' Only the title and description boxes are toggled; the ID and date boxes are left as they
    ''' are.
    ''' </summary>
    Private Sub EnableEditing(ByVal inEnable As Boolean)
        'used to enable editing of the text boxes
        txtDesc.Enabled = inEnable
        txtTitle.Enabled = inEnable

    End Sub

    ''' <summary>
    ''' The help PDF is started by a relative name, so it is looked up against the current working
    ''' directory. A failure to start it, e.g. no PDF viewer, is reported.
    ''' </summary>
    Private Sub ShowHelp()
        Try
            System.Diagnostics.Process.Start("PCStoreIT_Help.pdf")
        Catch ex As Exception
            MsgBox("Error while opening PCStoreIT_Help.pdf.  Make sure you can view pdf files and try again", MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub
#End Region

#Region "MenuStrip Selections"

    Private Sub AlwaysOntopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOntopToolStripMenuItem.Click
        'ensures that PCStoreIT is always on top
        'save the current and flip it
        Me.TopMost = Not Me.TopMost
        ' Keeps the menu check mark in step with the toggled state.
        AlwaysOntopToolStripMenuItem.Checked = Me.TopMost

    End Sub

    ''' <summary>
    ''' Tries to start the title text directly, which works for a URL or anything else the system
    ''' can launch. On any failure it opens a web search for the text instead.
    ''' </summary>
    Private Sub BrowseTitleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseTitleToolStripMenuItem.Click
        'tries to navigate to a web page or google the value in the title if not a valid URL
        Try
            System.Diagnostics.Process.Start(txtTitle.Text)
        Catch ex As Exception
            'maybe its not a URL do a google instead
            System.Diagnostics.Process.Start("http://www.google.com/search?q=" & Uri.EscapeDataString(txtTitle.Text))
        End Try

    End Sub

    '-------------------------------------------------------
    ' Move to the first record
    '-------------------------------------------------------
    ' Move to the first row in the recordset
    Private Sub GoToFirst()
        If msFileName.Trim <> "" Then
            ' Saves the shown record before jumping, so its edits are kept.
            SaveCurrentRow()
            mnCurrentRow = 0
            ShowCurrentRow()
        End If
    End Sub

    ' Move to the last row in the recordset
    Private Sub GoToLast()
        If msFileName.Trim <> "" Then
            SaveCurrentRow()
            ' The last index is Rows.Count - 1; e.g. 5 rows give index 4.
            mnCurrentRow = mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Count - 1
            ShowCurrentRow()
        End If
    End Sub

    '-------------------------------------------------------
    ' Tool Strip Menu Selections
    '-------------------------------------------------------

#Region "Link Labels"

    'just responds to any Link Label to allow prompts to the use
    Private Sub LinkLabel3_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Each link label only shows a fixed explanation of the field beside it.
        MsgBox("This is the name of this record used by the Find.")
    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("This is the description or details of the record. This record is also used by the Find.")
    End Sub

    Private Sub LinkLabel4_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        MsgBox("This is the date the record was entered, not editable and not used by the Find.")
    End Sub

#End Region

#Region "File"
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        'ask to save the file if required and then open it
        SaveFile(True)
        ' OpenNewFile closes the current file without saving, so the save prompt runs first.
        OpenNewFile()

    End Sub

    ''' <summary>
    ''' SaveFile(False) writes without asking, but still only when mbFilechanged is set.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        'save the file
        SaveFile(False)
    End Sub


    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        'Save the file with another name
        SaveAs()
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        'ask the user if the current file and record must be saved then create a new record key and current row
        SaveCurrentRow()
        SaveFile(True)
        MakeNewFile()
    End Sub

#End Region

#Region "Record"

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        'delete a database file
        DeleteCurrentDB()
    End Sub

    Private Sub FirstToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstToolStripMenuItem.Click
        'display the first record in the file
        GoToFirst()

    End Sub


    Private Sub LastToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastToolStripMenuItem.Click
        'display the last record in the file
        GoToLast()
    End Sub


    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        'delete one record from the file
        DeleteCurrentRow()
    End Sub

    Private Sub AddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem.Click
        'add a new record to the file if there is a title in the current row
        AddRow()
    End Sub

    Private Sub FindToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem.Click
        'search the file for a piece of text and return the first instance
        FindText()
    End Sub

    Private Sub FindNextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindNextToolStripMenuItem.Click
        'find the next instance of text in the file
        FindNextText()
    End Sub

#End Region

#Region "Help"

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        'display some comments about the application
        Dim oAbout As New PCAbout()
        ' Shown modally, so the main form waits until the About box closes.
        oAbout.ShowDialog()
    End Sub

#End Region

#Region "Edit"

    ' Cut the selected text.
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        ' GetActiveTextBox picks the target, so when the title is not focused the action applies
        ' to the description.
        TextAction(GetActiveTextBox(), Action.Cut)


    End Sub

    ' Copy the selected text.
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        TextAction(GetActiveTextBox(), Action.Copy)


    End Sub

    ' Paste the selected text.
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        TextAction(GetActiveTextBox(), Action.Paste)


    End Sub

    'select all the text
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        TextAction(GetActiveTextBox(), Action.All)


    End Sub

#End Region

#End Region

#Region "Event Handling"

    ''' <summary>
    ''' Offers to save before the form closes. The close always goes ahead, since e.Cancel is never
    ''' set here.
    ''' </summary>
    Private Sub PCStoreMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SaveFile(True)
    End Sub

    ''' <summary>
    ''' Startup goes straight to the browse form; if nothing is chosen there, the form stays with no
    ''' file open.
    ''' </summary>
    Private Sub PCStoreMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'start here
        OpenNewFile()

    End Sub

    Private Sub tsNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsNext.Click
        SaveCurrentRow()
        NextRow()

    End Sub

    'goto last record
    Private Sub tsLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsLast.Click
        ' Same steps as GoToLast: save the shown record, then show the final row.
        If msFileName.Trim <> "" Then
            SaveCurrentRow()
            mnCurrentRow = mdsFilesDataSet.Tables(TABLE_INDEX).Rows.Count - 1
            ShowCurrentRow()
        End If

    End Sub

    'move backwards one record
    Private Sub tsPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPrev.Click
        SaveCurrentRow()
        PrevRow()

    End Sub

    'go to the first record in the list
    Private Sub tsFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsFirst.Click
        GoToFirst()

    End Sub

    'open a new file from tool strip
    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        SaveFile(True)
        OpenNewFile()

    End Sub

    'save file button
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveCurrentRow()
        SaveFile(False)
    End Sub

    'cut tool strip button
    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripButton.Click
        TextAction(GetActiveTextBox(), Action.Cut)


    End Sub

    'copy button
    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        TextAction(GetActiveTextBox(), Action.Copy)

    End Sub

    'paste button
    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        TextAction(GetActiveTextBox(), Action.Paste)
    End Sub

    'help
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ShowHelp()
    End Sub

    Private Sub ExploreFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExploreFilesToolStripMenuItem.Click
        'open explorer to see the files folder
        Try
            Dim oBrowse As New PCStoreBrowse
            ' GetXMLFileFolder with an empty name gives the files folder, which Explorer opens
            ' maximized; any error is shown with its message.
            Shell("explorer.exe " & oBrowse.GetXMLFileFolder(""), AppWinStyle.MaximizedFocus)
        Catch ex As Exception
            MsgBox("Error occurred: " & ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try

    End Sub

    'show help
    Private Sub HowToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowHelp()
    End Sub

    'close the application
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises FormClosing, which offers to save unsaved changes.
        Me.Close()
    End Sub

#End Region
End Class
