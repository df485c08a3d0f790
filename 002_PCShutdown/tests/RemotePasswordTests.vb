Imports System.Linq
Imports System.Reflection

' Remote actions and the messenger service, password protection and Form3.
Public Class RemotePasswordTests
    ''' <summary>
    ''' Tabs 5 and 3 are chosen by number and any other number gives tab 1; for 3, item 8 of
    ''' ListBoxControl1 is selected, the part the password tests use.
    ''' </summary>
    Private Shared Function Page(ByVal p As Integer) As Form1
        Dim f As Form1 = MainForm()
        f.Show()
        f.XtraTabControl1.SelectedTabPage = If(p = 5, f.XtraTabPage5, If(p = 3, f.XtraTabPage3, f.XtraTabPage1))
        If p = 3 Then f.ListBoxControl1.SelectedIndex = 8
        Return f
    End Function

    Private Shared Said As String
    ' Runs reply on the next modal window (MessageBox, Form3) once it is up; Said gets a MessageBox's text.
    Private Shared Function OnDialog(ByVal reply As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 150}
        Dim seen As Form = Nothing
        AddHandler t.Tick, Sub()
                               ' Unlike Answer in the notes tests, this takes the last modal form
                               ' and acts only when the same form is found on two ticks in a row,
                               ' so a form still inside Form3's Load is not answered early.
                               Dim d As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal)
                               ' A tick can come in the DoEvents of Form3's Load.
                               If d Is Nothing Or d IsNot seen Then seen = d : Exit Sub
                               t.Stop()
                               ' msgbox_text is private, so it is read through reflection; ?.
                               ' leaves Said Nothing for a form without it, such as Form3.
                               Said = CStr(d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(d))
                               reply(d)
                           End Sub
        ' Cleared before the timer starts, so a Said that is still Nothing later means no message
        ' box was seen.
        Said = Nothing
        t.Start()
        Return t
    End Function
    Private Shared Function CloseMessage() As Timer
        Return OnDialog(Sub(d) d.Close())
    End Function

    ''' <summary>
    ''' The program's external commands are expected as lines in the file named by STUB_LOG.
    ''' </summary>
    Private Shared ReadOnly Record As String = Environment.GetEnvironmentVariable("STUB_LOG")
    ''' <summary>
    ''' The line count before an action, so Recorded looks only at lines written after it.
    ''' </summary>
    Private Shared Function RecordEnd() As Integer
        Return If(File.Exists(Record), File.ReadAllLines(Record).Length, 0)
    End Function
    Private Shared Function Recorded(ByVal head As String, ByVal n As Integer) As String
        For i As Integer = 1 To 50
            ' Polls up to 50 times, 100 ms apart, for the first line after n that starts with
            ' head; if none turns up, the function result stays Nothing.
            If File.Exists(Record) Then Recorded = File.ReadAllLines(Record).Skip(n).FirstOrDefault(Function(l) l.StartsWith(head))
            If Recorded IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Function
    Private Shared Function LastLog() As String
        ' Today's log entries sit under the yyyyMMdd key, and the first line is taken as the
        ' latest one.
        Return Split(GetSetting("Shutdown_Manager", "Logs", Format(Now, "yyyyMMdd"), ""), vbCrLf)(0)
    End Function

    Private Shared Sub Add(ByVal f As Form1, ByVal ParamArray names As String())
        For Each n As String In names
            f.TextEdit1.Text = n
            f.SimpleButton11.PerformClick()
        Next
    End Sub
    Private Shared Sub ClearRemote(ByVal f As Form1)
        ' The section is deleted only if present, since DeleteSetting raises an error for a
        ' missing section; the controls then return to their defaults and the list is reloaded.
        If GetAllSettings("Shutdown_Manager", "Remote") IsNot Nothing Then DeleteSetting("Shutdown_Manager", "Remote")
        f.ComboBoxEdit1.SelectedIndex = 0
        f.CheckEdit18.Checked = True
        f.CheckEdit19.Checked = True
        f.SpinEdit5.Value = 60
        f.LoadRemoteComps()
    End Sub

    <Fact>
    Public Sub RemoteListAddFindSelectRemove()
        Dim f As Form1 = Page(5)
        Add(f, "pc-a")
        f.CheckedListBoxControl1.Items.Clear()
        ' Clearing and reloading shows that pc-a came back from the saved Remote section.
        f.LoadRemoteComps()
        Assert.Equal("pc-a", f.CheckedListBoxControl1.Items(0).ToString)
        ' Find: the workgroup comes from netapi32 (its stand-in); WinNT:// throws under Mono, which
        ' is told in a message, and the list stays.
        Assert.Equal("WORKGROUP", f.TextEdit2.Text)
        CloseMessage()
        f.SimpleButton18.PerformClick()
        Assert.NotNull(Said)
        Assert.Equal(1, f.CheckedListBoxControl1.Items.Count)
        ' SimpleButton15 checks every item, and SimpleButton16 and SimpleButton24 each uncheck
        ' them all.
        For Each b As DevExpress.XtraEditors.SimpleButton In {f.SimpleButton16, f.SimpleButton24}
            f.SimpleButton15.PerformClick()
            Assert.Equal(1, f.CheckedListBoxControl1.CheckedItems.Count)
            b.PerformClick()
            Assert.Equal(0, f.CheckedListBoxControl1.CheckedItems.Count)
        Next
        f.SimpleButton15.PerformClick()
        f.SimpleButton17.PerformClick()
        Assert.Equal(0, f.CheckedListBoxControl1.Items.Count)
        ' Removing the last computer also removes the Remote section.
        Assert.Null(GetAllSettings("Shutdown_Manager", "Remote"))
    End Sub

    <Fact>
    Public Sub SendShutdownThenRestartWithoutWarning()
        Dim f As Form1 = Page(5)
        Try
            Add(f, "pc-b")
            f.SpinEdit5.Value = 30
            f.SimpleButton15.PerformClick()
            ' The reason stays "Other", so a message must be typed first.
            Assert.False(f.SimpleButton10.Enabled)
            f.MemoEdit1.Text = "Going down"
            Dim n As Integer = RecordEnd()
            f.SimpleButton10.PerformClick()
            Assert.Equal("shutdown -s -m \\pc-b -t 30 -c Going down -f -d p:0:0", Recorded("shutdown", n))
            ' AutoClear (on by default) unchecks the list and empties the message.
            Assert.Equal(0, f.CheckedListBoxControl1.CheckedItems.Count)
            Assert.Equal("", f.MemoEdit1.Text)
            f.ComboBoxEdit1.SelectedIndex = 1
            f.CheckEdit18.Checked = False
            f.CheckEdit19.Checked = False
            f.SimpleButton15.PerformClick()
            f.MemoEdit1.Text = "Later"
            n = RecordEnd()
            f.SimpleButton10.PerformClick()
            ' Index 1 gives -r, and with both boxes off -f is dropped and the wait becomes -t 0
            ' even though SpinEdit5 still holds 30.
            Assert.Equal("shutdown -r -m \\pc-b -t 0 -c Later -d p:0:0", Recorded("shutdown", n))
        Finally
            ClearRemote(f)
        End Try
    End Sub

    <Fact>
    Public Sub MessengerStartStopAndNetSendToSomeOrToTheDomain()
        Dim f As Form1 = Page(5)
        Try
            Add(f, "pc-d", "pc-e")
            f.ComboBoxEdit1.SelectedIndex = 2
            ' Index 2 picks the messenger action.
            f.Messenger_Check()
            ' ServiceController throws NotImplementedException under Mono.
            Assert.Equal("Messenger service unavailable", f.Label129.Text)
            Assert.False(f.SimpleButton72.Enabled)
            ' Below, the captions that the check gives a stopped and a running service.
            Dim n As Integer = RecordEnd()
            f.SimpleButton72.Text = "Start Messenger Service" : f.SimpleButton72.Enabled = True
            f.SimpleButton72.PerformClick()
            Assert.NotNull(Recorded("net start messenger", n))
            f.SimpleButton72.Text = "Stop Messenger Service"
            f.SimpleButton72.PerformClick()
            ' Both lookups start at the same n, and each finds its own command by its head.
            Assert.NotNull(Recorded("net stop messenger", n))
            f.CheckedListBoxControl1.SetItemChecked(0, True)
            For Each text As String In {"Hello", "All"}
                f.SimpleButton72.Text = "Stop Messenger Service"
                f.MemoEdit1.Text = text
                n = RecordEnd()
                f.SimpleButton10.PerformClick()
                ' After the first send clears the checks, SimpleButton15 checks every computer, so
                ' the second message goes to the whole domain instead of to pc-d.
                Assert.Equal(If(text = "All", "net send /domain All", "net send pc-d Hello"), Recorded("net send", n))
                f.SimpleButton15.PerformClick()
            Next
        Finally
            ClearRemote(f)
        End Try
    End Sub

    Private Shared Sub NoPassword(ByVal f As Form1)
        ' Empties the password, turns protection off and applies it, then resets the shared match
        ' flags so the next test starts unlocked.
        CreateProtection("")
        SaveSetting("Shutdown_Manager", "Options", "Segsp", False)
        f.Protection()
        Admin_Protection_Matches = False
        Admin_Protection_Matches_ForExit = False
        Admin_ProtectionBis_Matches = False
        Admin_Protection_Selection = 0
    End Sub

    <Fact>
    Public Sub CreatePasswordLockAtStartUnlockThroughForm3()
        Dim f As Form1 = Page(3)
        Try
            f.TextEdit9.Text = "abc1"
            f.TextEdit10.Text = "abc1"
            f.SimpleButton36.PerformClick()
            Assert.True(f.CheckEdit31.Checked)
            Assert.Equal("True", GetSetting("Shutdown_Manager", "Options", "Segsp", ""))
            Assert.Equal("User password specified", f.Label69.Text)
            f.Protection()
            Assert.True(f.PanelControl24.Visible)
            ' The lock panel is wider than the tab control, so it covers it completely.
            Assert.True(f.PanelControl24.Width > f.XtraTabControl1.Width)
            ' Enter submits what is typed: a wrong password is refused, the right one unlocks.
            OnDialog(Sub(d)
                         Dim box As Control = CType(d, Form3).TextEdit8
                         For Each typed As String In {"bad", "abc1"}
                             ' CloseMessage is armed before Enter, so the "Access denied." box for
                             ' "bad" closes by itself and Said gets its text before "abc1" is
                             ' tried.
                             If typed = "bad" Then CloseMessage()
                             box.Text = typed
                             GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
                         Next
                     End Sub)
            ' SimpleButton38 opens Form3, which OnDialog above answers.
            f.SimpleButton38.PerformClick()
            Assert.StartsWith("Access denied.", Said)
            Assert.False(f.PanelControl24.Visible)
            Assert.True(Admin_Protection_Matches And Admin_Protection_Matches_ForExit)
            f.CheckEdit31.Checked = False
            ' With CheckEdit31 off, Protection no longer shows the panel.
            f.Protection()
            Assert.False(f.PanelControl24.Visible)
        Finally
            NoPassword(f)
        End Try
    End Sub

    <Fact>
    Public Sub PasswordRulesWrongOldMismatchEmpty()
        Dim f As Form1 = Page(3)
        Try
            f.TextEdit9.Text = "new1"
            ' Submit stays off until the confirmation is typed too.
            Assert.False(f.SimpleButton36.Enabled)
            f.TextEdit10.Text = "new2"
            CloseMessage()
            f.SimpleButton36.PerformClick()
            Assert.Equal("The password confirmation does not match.", Said)
            Assert.Equal("", GetSetting("Shutdown_Manager", "Options", "Segpw", ""))
            CreateProtection("old1")
            ' The stored value is kept as it is, to prove that a refused change leaves it
            ' untouched.
            Dim stored As String = GetSetting("Shutdown_Manager", "Options", "Segpw", "")
            f.TextEdit8.Text = "" : f.TextEdit9.Text = "new1" : f.TextEdit10.Text = "new1"
            ' An empty old password keeps submit off once a password exists.
            Assert.False(f.SimpleButton36.Enabled)
            f.TextEdit8.Text = "bad"
            CloseMessage()
            f.SimpleButton36.PerformClick()
            Assert.StartsWith("Change password denied.", Said)
            Assert.EndsWith("Password change denied due to wrong password", LastLog())
            Assert.Equal(stored, GetSetting("Shutdown_Manager", "Options", "Segpw", ""))
        Finally
            NoPassword(f)
        End Try
    End Sub

    <Fact>
    Public Sub Form3AnswersBySelection()
        Dim f As Form1 = Page(1)
        CreateProtection("pw9")
        Try
            For Each sel As Integer In {0, 1}
                ' The selection changes both the refusal text and what a right password does: with
                ' 0 it hides PanelControl24, with 1 the panel stays and
                ' Admin_ProtectionBis_Matches is set.
                Admin_Protection_Selection = sel
                Dim p As New Form3
                p.Show()
                ' Submit is off while the password box is empty.
                Assert.False(p.SimpleButton1.Enabled)
                p.TextEdit8.Text = "nope"
                CloseMessage()
                p.SimpleButton1.PerformClick()
                Assert.StartsWith(If(sel = 0, "Access denied.", "Option denied."), Said)
                Assert.EndsWith("Settings access denied due to wrong password", LastLog())
                f.PanelControl24.Visible = True
                p.TextEdit8.Text = "pw9"
                p.SimpleButton1.PerformClick()
                Assert.True(p.IsDisposed)
                Assert.EndsWith("Settings access granted", LastLog())
                Assert.Equal(sel = 1, Admin_ProtectionBis_Matches)
                Assert.Equal(sel = 1, f.PanelControl24.Visible)
            Next
        Finally
            NoPassword(f)
        End Try
    End Sub

    <Fact>
    Public Sub Form3CancelAndEscClose()
        ' Closing validates the password box, which must not submit it again ("Access denied").
        Dim t As Timer = CloseMessage()
        Dim p As New Form3
        p.Show()
        p.SimpleButton2.PerformClick()
        Assert.True(p.IsDisposed)
        p = New Form3
        p.Show()
        p.TextEdit8.Text = "x"
        ' OnKeyDown is protected, so Escape is sent to the form through reflection.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p, {New KeyEventArgs(Keys.Escape)})
        Assert.True(p.IsDisposed)
        ' Still Nothing, so neither way of closing raised a message.
        Assert.Null(Said)
        t.Dispose()
    End Sub
End Class
