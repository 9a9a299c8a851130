Imports System.IO
Imports PCStoreIT.Tests.Driver

''' <summary>
''' One short test a job of the program, then the rules that the jobs rest on, all through the
''' real forms with their files in the XMLFiles folder beside the built program.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Every path below is built by appending a name straight onto this folder, so the tests rely
    ''' on this value ending in a separator.
    ''' </summary>
    Private ReadOnly mFolder As String = New PCStoreBrowse().GetXMLFileFolder("")
    ''' <summary>
    ''' Kept so Dispose can put PATH back after Recorder or the explore test has changed it for the
    ''' whole test process.
    ''' </summary>
    Private ReadOnly mPath As String = Environment.GetEnvironmentVariable("PATH")
    Private mMain As PCStoreMain
    Private mDriver As Driver

    Public Sub New()
        ' xUnit builds a fresh instance for each test and disposes it afterwards; calling Dispose
        ' first also clears a folder left behind by an earlier run, while mMain and mDriver are
        ' still Nothing.
        Dispose()
        ' Each test starts from an empty folder, so the picker lists only the files that the test
        ' writes.
        Directory.CreateDirectory(mFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", mPath)
        ' PATH is restored before anything else, since it would otherwise leak into later tests;
        ' the main form goes before the driver whose timer answers its dialogs, and the folder
        ' goes last with everything in it.
        If mMain IsNot Nothing Then mMain.Dispose()
        If mDriver IsNot Nothing Then mDriver.Dispose()
        If Directory.Exists(mFolder) Then Directory.Delete(mFolder, True)
    End Sub

#Region "Helpers"

    ''' <summary>Writes XMLFiles/inName.XML with one record for each "title|description".</summary>
    Private Sub MakeFile(ByVal inName As String, ByVal ParamArray inRecords() As String)
        Dim oData As New DataSet
        Dim oTable As DataTable = oData.Tables.Add
        ' The columns get the DataTable's default names; by position they hold title, ID, date and
        ' description, which is why Stored reads columns 0 and 3.
        For n = 1 To 4
            oTable.Columns.Add()
        Next
        For n = 0 To inRecords.Length - 1
            ' Every record needs a bar, since s(1) is read; "r|" gives an empty description.
            Dim s() As String = inRecords(n).Split("|"c)
            ' The ID repeats the position: MakeFile("a", "r1|x", "r2|") writes ("r1", "1:
            ' 01/01/2020", "01/01/2020", "x") and ("r2", "2: 01/01/2020", "01/01/2020", "").
            oTable.Rows.Add(s(0), (n + 1) & ": 01/01/2020", "01/01/2020", s(1))
        Next
        oData.WriteXml(mFolder & inName & ".XML")
    End Sub

    ''' <summary>Reads a file back as its "title|description" records, joined with commas.</summary>
    Private Function Stored(ByVal inName As String) As String
        Dim oData As New DataSet
        oData.ReadXml(mFolder & inName & ".XML")
        ' Only the first table is read, in row order, so one blank record reads back as "|" and
        ' two records as "a1|d,b1|x".
        Return String.Join(",", From r As DataRow In oData.Tables(0).Rows Select r(0) & "|" & r(3))
    End Function

    ''' <summary>Starts the main form as the program does, answering its file picker.</summary>
    Private Sub Start(ByVal ParamArray inSteps() As Action(Of Form))
        mMain = New PCStoreMain
        ' The main form is excluded, so the driver answers only the dialogs it opens; showing it
        ' is expected to bring up the file picker, which the first step answers.
        mDriver = New Driver(mMain)
        mDriver.Run(AddressOf mMain.Show, inSteps)
    End Sub

    ''' <summary>Makes a file of records and opens it in a new main form.</summary>
    Private Sub Open(ByVal inName As String, ByVal ParamArray inRecords() As String)
        MakeFile(inName, inRecords)
        ' The picker lists names with their extension, so "a" is picked as "a.XML".
        Start(Pick(inName & ".XML"))
    End Sub

    Private Sub Click(ByVal inItem As ToolStripItem, ByVal ParamArray inSteps() As Action(Of Form))
        ' A click given no steps still fails the test if any dialog opens, since the driver closes
        ' it after three seconds and counts it as a fault.
        mDriver.Run(AddressOf inItem.PerformClick, inSteps)
    End Sub

    Private Function Shown() As String
        ' Gives the shown record in the same "title|description" form as Stored, so the two
        ' compare directly.
        Return mMain.txtTitle.Text & "|" & mMain.txtDesc.Text
    End Function

    Private Function TitleFor(ByVal inPosition As String, ByVal inName As String) As String
        ' For example TitleFor("2 of 3", "a") gives "StoreIt 2 of 3 in " followed by mFolder and
        ' "a.XML".
        Return "StoreIt " & inPosition & " in " & mFolder & inName & ".XML"
    End Function

    ''' <summary>Raises a control's protected On... method, as a user's click would.</summary>
    Private Shared Sub Raise(ByVal inControl As Control, ByVal inMethod As String, ByVal inArgs As EventArgs)
        ' GetMethod with NonPublic and Instance also reaches protected methods inherited from base
        ' classes such as Control, so the control's own handlers run as after real input.
        inControl.GetType.GetMethod(inMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(inControl, {inArgs})
    End Sub

    ''' <summary>
    ''' Puts a program named inName first on PATH that writes its arguments to the returned file.
    ''' </summary>
    Private Function Recorder(ByVal inName As String) As String
        ' A fresh random directory keeps each recorder apart from anything already on PATH.
        Dim sDir As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(sDir)
        ' The script appends its arguments, joined by spaces, as one line to "log" in its
        ' directory; a call with no arguments writes just a newline.
        File.WriteAllText(Path.Combine(sDir, inName), "#!/bin/sh" & vbLf & "echo ""$*"" >> """ & sDir & "/log""" & vbLf)
        ' Waited on so the script is executable before the program can run it.
        Process.Start("chmod", "+x " & Path.Combine(sDir, inName)).WaitForExit()
        ' Put first, with the Unix ":" separator, so this script is found before any program of
        ' the same name.
        Environment.SetEnvironmentVariable("PATH", sDir & ":" & mPath)
        Return Path.Combine(sDir, "log")
    End Function

    ''' <summary>Waits up to ten seconds for a recorder's file and returns what it holds.</summary>
    Private Shared Function Recorded(ByVal inLog As String) As String
        ' The log exists only once the started program has run, so it is polled 100 times at 100
        ' ms, about ten seconds; Nothing means it never appeared.
        For n = 1 To 100
            If File.Exists(inLog) Then Return File.ReadAllText(inLog)
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

#End Region

#Region "Jobs"

    <Fact>
    Public Sub StartShowsTheMainFormAfterThePicker()
        MakeFile("a", "r|")
        ' No form is excluded, so the main form that follows the picker is also handed a step.
        Using d As New Driver(Nothing)
            ' Cancel picks no file, even with one selected.
            d.Run(Sub() Global.PCStoreIT.My.MyProject.Application.Run(New String() {}),
                  Sub(f)
                      CType(f, PCStoreBrowse).ListBox1.SelectedIndex = 0
                      Press("Cancel")(f)
                  End Sub,
                  Sub(f) f.Close())
            ' Closing the main form in the second step lets the application's Run return; the
            ' captions show the picker came first and the main form second, with no file named in
            ' its caption.
            Assert.StartsWith("PCStoreIT Open File Browser|", d.Seen(0))
            Assert.StartsWith("PCStoreIT|", d.Seen(1))
        End Using
    End Sub

    <Fact>
    Public Sub PickerListsUpperCaseXmlFilesFiltersAndPicksOnDoubleClick()
        MakeFile("shop", "s|")
        MakeFile("tools", "t|")
        ' A lower-case extension, which the picker is expected to leave out of its list.
        File.WriteAllText(mFolder & "low.xml", "")
        Using oBrowse As New PCStoreBrowse, d As New Driver(Nothing)
            d.Run(Sub() oBrowse.ShowDialog(),
                  Sub(f)
                      ' Sorted before comparing, as the test does not fix the order of the
                      ' listing.
                      Assert.Equal({"shop.XML", "tools.XML"}, oBrowse.ListBox1.Items.Cast(Of String).OrderBy(Function(s) s))
                      ' The filter keeps names containing "oo", so only tools.XML remains.
                      oBrowse.txtFilter.Text = "oo"
                      oBrowse.butFilter.PerformClick()
                      Assert.Equal({"tools.XML"}, oBrowse.ListBox1.Items.Cast(Of String))
                      oBrowse.ListBox1.SelectedIndex = 0
                      ' A double-click on the selected entry picks it without OK, filling the path
                      ' and name checked below.
                      Raise(oBrowse.ListBox1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                  End Sub)
            Assert.Equal(mFolder & "tools.XML", oBrowse.msFilePath & oBrowse.msFileName)
        End Using
    End Sub

    <Fact>
    Public Sub PickerOffersANewFileWhenNoneIsListed()
        ' With the folder empty, the picker first asks whether to make a file; Yes leads to a name
        ' prompt, and "first" becomes first.XML.
        Start(Press("Yes"), Type("first"))
        Assert.StartsWith("Question|There are no files to show", mDriver.Seen(0))
        Assert.Equal("|", Stored("first"))
        Assert.Equal(TitleFor("1 of 1", "first"), mMain.Text)
    End Sub

    <Fact>
    Public Sub OpenAsksToSaveThenShowsTheFirstRecordOfThePickedFile()
        MakeFile("b", "b1|x", "b2|y")
        Open("a", "a1|d")
        mMain.txtTitle.Text = "a2"
        ' The changed title makes Open ask to save; Yes writes file a before the picker opens, and
        ' then b is picked.
        Click(mMain.OpenToolStripMenuItem, Press("Yes"), Pick("b.XML"))
        Assert.Equal("a2|d", Stored("a"))
        Assert.Equal("b1|x", Shown())
        Assert.Equal(TitleFor("1 of 2", "b"), mMain.Text)
    End Sub

    <Fact>
    Public Sub NewWritesAFileWithOneBlankRecord()
        Open("a", "a1|d")
        ' Nothing was edited, so New must ask only for the name and no save question may appear.
        Click(mMain.NewToolStripMenuItem, Type("b"))
        Assert.Equal("|", Stored("b"))
        Assert.Equal(TitleFor("1 of 1", "b"), mMain.Text)
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditsFromTheMenuAndTheToolbar()
        Open("a", "a1|d")
        mMain.txtDesc.Text = "menu"
        ' The menu item and the toolbar button must each write the current boxes into the open
        ' file without a dialog.
        Click(mMain.SaveToolStripMenuItem)
        Assert.Equal("a1|menu", Stored("a"))
        mMain.txtDesc.Text = "toolbar"
        Click(mMain.SaveToolStripButton)
        Assert.Equal("a1|toolbar", Stored("a"))
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheNewFileAndLeavesTheOldOneAsItWas()
        Open("a", "a1|d")
        mMain.txtTitle.Text = "a2"
        ' Save As writes the edited records to b.XML and makes b the open file, so the later plain
        ' Save goes to b, not a.
        Click(mMain.SaveAsToolStripMenuItem, Type("b"))
        Assert.Equal("a2|d", Stored("b"))
        Assert.Equal("a1|d", Stored("a"))
        Assert.Equal(TitleFor("1 of 1", "b"), mMain.Text)
        mMain.txtDesc.Text = "e"
        Click(mMain.SaveToolStripMenuItem)
        Assert.Equal("a2|e", Stored("b"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileAndReturnsToThePicker()
        MakeFile("b", "b1|")
        Open("a", "a1|")
        ' Yes confirms deleting the whole file; the picker then opens and the remaining b.XML is
        ' picked.
        Click(mMain.DeleteToolStripMenuItem, Press("Yes"), Pick("b.XML"))
        Assert.False(File.Exists(mFolder & "a.XML"))
        Assert.Equal("b1|", Shown())
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveWhenSomethingChanged()
        Open("a", "a1|d")
        mMain.txtDesc.Text = "e"
        ' Yes saves the edit before the form closes and is disposed.
        Click(mMain.ExitToolStripMenuItem, Press("Yes"))
        Assert.True(mMain.IsDisposed)
        Assert.Equal("a1|e", Stored("a"))
    End Sub

    <Fact>
    Public Sub MovingBetweenRecordsAndNextOnTheLastAppendsOne()
        Open("a", "r1|", "r2|", "r3|")
        ' Menu items and toolbar buttons are mixed to show that both move the same position.
        Click(mMain.LastToolStripMenuItem)
        Assert.Equal("r3|", Shown())
        Click(mMain.tsPrev)
        Assert.Equal("r2|", Shown())
        Click(mMain.FirstToolStripMenuItem)
        Assert.Equal("r1|", Shown())
        Click(mMain.tsNext)
        Assert.Equal("r2|", Shown())
        Click(mMain.tsLast)
        Assert.Equal("r3|", Shown())
        Click(mMain.tsFirst)
        Assert.Equal("r1|", Shown())
        Click(mMain.tsLast)
        ' Next on the last record appends a blank one instead of stopping, so three records become
        ' four.
        Click(mMain.tsNext)
        Assert.Equal("|", Shown())
        Assert.Equal(TitleFor("4 of 4", "a"), mMain.Text)
    End Sub

    <Fact>
    Public Sub AddAppendsARecordWithTheDateAndID()
        Open("a", "r1|")
        ' Add appends a record whose date is now and whose ID is the new position in the same "n:
        ' date" form that MakeFile writes.
        Click(mMain.AddToolStripMenuItem)
        Assert.Equal("|", Shown())
        Assert.Equal(TitleFor("2 of 2", "a"), mMain.Text)
        ' Date.Parse reads the box in the current culture, so the program's date text must be in
        ' that culture too.
        Assert.InRange(Date.Parse(mMain.txtDate.Text), Now.AddMinutes(-1), Now)
        Assert.Equal("2: " & mMain.txtDate.Text, mMain.txtID.Text)
    End Sub

    <Fact>
    Public Sub DeleteRecordRemovesItAndShowsANeighbour()
        Open("a", "r1|", "r2|", "r3|")
        ' Deleting the first of three shows the record that moved into its place, r2.
        Click(mMain.DeleteToolStripMenuItem1, Press("Yes"))
        Assert.Equal("r2|", Shown())
        Click(mMain.LastToolStripMenuItem)
        ' Deleting the last, r3, steps back to r2, and the save below shows only r2 left.
        Click(mMain.DeleteToolStripMenuItem1, Press("Yes"))
        Assert.Equal("r2|", Shown())
        Click(mMain.SaveToolStripMenuItem)
        Assert.Equal("r2|", Stored("a"))
    End Sub

    <Fact>
    Public Sub FindShowsTheFirstRecordHoldingTheText()
        Open("a", "r1|", "r2|a Needle", "r3|Needle")
        ' Both r2 and r3 hold the text in their description; the first, r2, is shown.
        Click(mMain.FindToolStripMenuItem, Type("Needle"))
        Assert.Equal("r2|a Needle", Shown())
    End Sub

    <Fact>
    Public Sub FindNextSearchesOnFromTheNextRecordAndWraps()
        Open("a", "x1|", "r2|", "x3|")
        Click(mMain.FindToolStripMenuItem, Type("x"))
        Assert.Equal("x1|", Shown())
        ' Find Next starts after the shown record, skipping r2 to reach x3, and from the last
        ' record wraps to x1.
        Click(mMain.FindNextToolStripMenuItem)
        Assert.Equal("x3|", Shown())
        Click(mMain.FindNextToolStripMenuItem)
        Assert.Equal("x1|", Shown())
    End Sub

    <Fact>
    Public Sub EditCommandsWorkOnTheFocusedBox()
        Open("a", "title|desc")
        ' The edit commands act on whichever box has focus, so focus decides which text is
        ' selected, cut and pasted.
        mMain.txtTitle.Focus()
        Click(mMain.SelectAllToolStripMenuItem)
        Assert.Equal("title", mMain.txtTitle.SelectedText)
        Click(mMain.CopyToolStripMenuItem)
        Assert.Equal("title", Clipboard.GetText())
        Click(mMain.CutToolStripButton)
        Assert.Equal("", mMain.txtTitle.Text)
        Click(mMain.PasteToolStripMenuItem)
        Assert.Equal("title", mMain.txtTitle.Text)
        mMain.txtDesc.Focus()
        Click(mMain.SelectAllToolStripMenuItem)
        Click(mMain.CutToolStripMenuItem)
        Assert.Equal("", mMain.txtDesc.Text)
        Click(mMain.PasteToolStripButton)
        Assert.Equal("desc", mMain.txtDesc.Text)
        mMain.txtDesc.Text = "new"
        mMain.txtDesc.SelectAll()
        Click(mMain.CopyToolStripButton)
        Assert.Equal("new", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub AlwaysOnTopTogglesTheWindowAndItsTick()
        Open("a", "r|")
        Click(mMain.AlwaysOntopToolStripMenuItem)
        ' And and Or evaluate both sides, so the first check needs both the window and the tick
        ' set and the second needs both clear.
        Assert.True(mMain.TopMost And mMain.AlwaysOntopToolStripMenuItem.Checked)
        Click(mMain.AlwaysOntopToolStripMenuItem)
        Assert.False(mMain.TopMost Or mMain.AlwaysOntopToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Public Sub ExploreFilesRunsTheStandInWithTheFolderElseShowsTheError()
        Open("a", "r|")
        ' The stand-in in stubs/ lists the folder with ls, which the recorder takes over here.
        Dim sLog As String = Recorder("ls")
        Click(mMain.ExploreFilesToolStripMenuItem)
        ' The recorder named ls must get "-l", "--" and the folder with forward slashes, joined by
        ' spaces.
        Assert.Equal("-l -- " & mFolder.Replace("\", "/") & vbLf, Recorded(sLog))
        ' With nothing useful on PATH the command cannot be found, and the program is expected to
        ' show the error box that OK answers.
        Environment.SetEnvironmentVariable("PATH", "/nowhere")
        Click(mMain.ExploreFilesToolStripMenuItem, Press("OK"))
        Assert.Equal("Error|Error occurred: File not found.", mDriver.Seen(0))
    End Sub

    <Fact>
    Public Sub BrowseTitleStartsTheProgramThatTheTitleNames()
        ' Made before Open, so PATH already holds it when the record whose title names it is
        ' browsed.
        Dim sLog As String = Recorder("pcstoreit-title")
        Open("a", "pcstoreit-title|")
        Click(mMain.BrowseTitleToolStripMenuItem)
        ' A lone newline means the program ran with no arguments.
        Assert.Equal(vbLf, Recorded(sLog))
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndVersion()
        Open("a", "r|")
        Click(mMain.AboutToolStripMenuItem, Press("OK"))
        ' The about box label carries the name and version, and the driver's Seen text includes
        ' the labels of a dialog.
        Assert.Contains("PCStoreIT " & GetType(PCStoreMain).Assembly.GetName.Version.ToString, mDriver.Seen(0))
    End Sub

    <Fact>
    Public Sub LinkLabelsExplainTheirFields()
        Open("a", "r|")
        Dim oSeen As New List(Of String)
        ' The labels explain title, description and date in this order; each Run clears Seen, so
        ' Seen(0) is that label's message.
        For Each oLabel In {mMain.LinkLabel3, mMain.LinkLabel1, mMain.LinkLabel4}
            ' Raising OnLinkClicked with the label's first link runs the same handler as a click
            ' on it.
            mDriver.Run(Sub() Raise(oLabel, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(oLabel.Links(0))), Press("OK"))
            oSeen.Add(mDriver.Seen(0))
        Next
        Assert.Contains("name of this record", oSeen(0))
        Assert.Contains("description or details", oSeen(1))
        Assert.Contains("date the record was entered", oSeen(2))
    End Sub

#End Region

#Region "Rules"

    <Fact>
    Public Sub AFileWithNoRecordsShowsTheErrorBox()
        ' A dataset element with no table inside, so the file has no records at all.
        File.WriteAllText(mFolder & "empty.XML", "<NewDataSet />")
        Start(Pick("empty.XML"), Press("OK"))
        ' Seen(0) is the picker; the error box follows it.
        Assert.Equal("Error|Error while showing record", mDriver.Seen(1))
    End Sub

    <Fact>
    Public Sub AnEmptyTitleRefusesAddAndNext()
        Open("a", "|")
        ' With a blank title, Add shows a warning instead of appending.
        Click(mMain.AddToolStripMenuItem, Press("OK"))
        Assert.StartsWith("Warning|Please add a title", mDriver.Seen(0))
        ' Next is refused the same way, so the caption still counts one record.
        Click(mMain.tsNext, Press("OK"))
        Assert.Equal(TitleFor("1 of 1", "a"), mMain.Text)
    End Sub

    <Fact>
    Public Sub SavePromptComesOnlyAfterAnEditAndNoWritesNothing()
        Open("a", "r1|d")
        ' With nothing edited, Open goes straight to the picker without asking to save.
        Click(mMain.OpenToolStripButton, Press("Cancel"))
        mMain.txtDesc.Text = "e"
        ' After an edit the save question comes first; No must leave the file on disk as it was,
        ' as the check below shows.
        Click(mMain.OpenToolStripButton, Press("No"), Press("Cancel"))
        Assert.StartsWith("Question|The Database file has changed", mDriver.Seen(0))
        Assert.Equal("r1|d", Stored("a"))
    End Sub

    <Fact>
    Public Sub FindIsCaseSensitiveAndSkipsTheIDAndDate()
        Open("a", "r1|Needle")
        ' Seen(0) is the prompt for the text and Seen(1) the not-found box; lower-case "needle"
        ' misses "Needle".
        Click(mMain.FindToolStripMenuItem, Type("needle"), Press("OK"))
        Assert.EndsWith("Cant find: 'needle'", mDriver.Seen(1))
        ' "2020" occurs only in each record's ID and date, so not finding it shows those fields
        ' are not searched.
        Click(mMain.FindToolStripMenuItem, Type("2020"), Press("OK"))
        Assert.EndsWith("Cant find: '2020'", mDriver.Seen(1))
    End Sub

#End Region

End Class
