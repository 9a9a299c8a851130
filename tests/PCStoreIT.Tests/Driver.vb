''' <summary>
''' Drives the real forms on the test's thread and answers the modal dialogs that they open, the
''' way a user would, from a timer that ticks inside the dialogs' own message loops. A dialog that
''' no step expects is closed after a bounded wait and counted as a fault, so no test hangs.
''' </summary>
Friend Class Driver
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly mFaults As New List(Of String)
    Private ReadOnly mSteps As New Queue(Of Action(Of Form))
    Private ReadOnly mAnswered As New List(Of Form)
    Private ReadOnly mExcluded As Form
    Private WithEvents mTimer As New Timer With {.Interval = 50}
    Private mWaitedSince As Date = Date.MaxValue

    Public Sub New(ByVal inExcluded As Form)
        mExcluded = inExcluded
    End Sub

    ''' <summary>Runs the action and gives each dialog it opens the next step, in order.</summary>
    Public Sub Run(ByVal inAction As Action, ByVal ParamArray inSteps() As Action(Of Form))
        mSteps.Clear()
        Seen.Clear()
        For Each oStep In inSteps
            mSteps.Enqueue(oStep)
        Next
        mTimer.Start()
        inAction()
        mTimer.Stop()
        Application.DoEvents()
        If mSteps.Count > 0 Then mFaults.Add(mSteps.Count & " expected dialog(s) never opened")
        Assert.Empty(mFaults)
    End Sub

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        Dim oTarget As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f IsNot mExcluded Then oTarget = f
        Next
        If oTarget Is Nothing Then Return
        If mAnswered.Contains(oTarget) OrElse mSteps.Count = 0 Then
            ' A dialog that stays open after its answer, or that no step expects, is closed after
            ' a bounded wait.
            If mWaitedSince = Date.MaxValue Then mWaitedSince = Now
            If Now.Subtract(mWaitedSince).TotalSeconds < 3 Then Return
            mFaults.Add("dialog left open: " & DialogText(oTarget))
            oTarget.Close()
        Else
            mAnswered.Add(oTarget)
            Seen.Add(DialogText(oTarget))
            Try
                mSteps.Dequeue()(oTarget)
            Catch ex As Exception
                mFaults.Add(DialogText(oTarget) & ": " & ex.Message)
                oTarget.Close()
            End Try
        End If
        mWaitedSince = Date.MaxValue
    End Sub

    ''' <summary>The caption and the message or labels of a dialog.</summary>
    Private Shared Function DialogText(ByVal inForm As Form) As String
        Dim oField = inForm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim sText As String = inForm.Text & "|"
        If oField IsNot Nothing Then sText &= CStr(oField.GetValue(inForm))
        For Each c As Control In inForm.Controls
            If TypeOf c Is Label Then sText &= c.Text
        Next
        Return sText
    End Function

    Private Shared Function Find(Of T As Control)(ByVal inParent As Control, ByVal inText As String) As T
        For Each c As Control In inParent.Controls
            If TypeOf c Is T AndAlso (inText Is Nothing OrElse c.Text = inText) Then Return c
            Dim oInner As T = Find(Of T)(c, inText)
            If oInner IsNot Nothing Then Return oInner
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks the button that reads inText.</summary>
    Public Shared Function Press(ByVal inText As String) As Action(Of Form)
        Return Sub(f) Find(Of Button)(f, inText).PerformClick()
    End Function

    ''' <summary>Types inText into the dialog's text box and clicks OK.</summary>
    Public Shared Function Type(ByVal inText As String) As Action(Of Form)
        Return Sub(f)
                   Find(Of TextBox)(f, Nothing).Text = inText
                   Find(Of Button)(f, "OK").PerformClick()
               End Sub
    End Function

    ''' <summary>Selects inName in the file picker and clicks OK.</summary>
    Public Shared Function Pick(ByVal inName As String) As Action(Of Form)
        Return Sub(f)
                   Dim oBrowse As PCStoreBrowse = f
                   Assert.Contains(inName, oBrowse.ListBox1.Items.Cast(Of String))
                   oBrowse.ListBox1.SelectedItem = inName
                   oBrowse.butOK.PerformClick()
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mTimer.Dispose()
    End Sub
End Class
