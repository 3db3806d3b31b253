' Drives Form1 as the program does: a shown form, PerformClick, and Timer1 ticking while messages are pumped.
' Pings go to loopback only: 127.0.0.1 answers; 127.0.0.2 must not (the README's test command drops its
' echo-requests in a private network namespace).
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly previousFolder As String = Environment.CurrentDirectory
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly forms As New List(Of Kping.Form1)

    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In forms
            form.Dispose()
        Next
        Environment.CurrentDirectory = previousFolder
        Directory.Delete(folder, True)
    End Sub

    Private Function OpenForm() As Kping.Form1
        Dim form As New Kping.Form1
        forms.Add(form)
        form.Show()
        Return form
    End Function

    ' Pumps messages, so Timer1 ticks, until the condition holds (or fails after 20 s).
    Private Shared Sub PumpUntil(condition As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do Until condition()
            Assert.True(DateTime.Now < deadline, "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Function Listed(form As Kping.Form1) As String()
        Return form.cbHostToPing.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub StartFillsHostAndListsSavedHistory()
        File.WriteAllLines("kping.ini", {"a.example", "b.example"})

        Dim form = OpenForm()

        Assert.Equal(form.getGatewayAddress(), form.cbHostToPing.Text)
        Assert.Equal({"a.example", "b.example"}, Listed(form).OrderBy(Function(host) host))
    End Sub

    <Fact>
    Public Sub PingingAnAnsweringHostCountsRepliesAndStopKeepsTheFigures()
        Dim form = OpenForm()
        form.cbHostToPing.Text = "127.0.0.1"

        form.btGo.PerformClick()
        Assert.Equal("Stop", form.btGo.Text)
        Assert.Equal({"0", "0", "0", "0"}, {form.tbPingSent.Text, form.tbPingsReceived.Text, form.tbNumConsecutiveFails.Text, form.tbMaxConsecutiveFails.Text})
        form.tbNumConsecutiveFails.Text = "5"
        PumpUntil(Function() Val(form.tbPingSent.Text) >= 2)
        Assert.Equal(form.tbPingSent.Text, form.tbPingsReceived.Text)
        Assert.Equal("0", form.tbNumConsecutiveFails.Text)

        form.btGo.PerformClick()
        Assert.Equal("Start", form.btGo.Text)
        Dim sent = form.tbPingSent.Text
        Dim stoppedAt = DateTime.Now.AddMilliseconds(500)
        PumpUntil(Function() DateTime.Now > stoppedAt)
        Assert.Equal(sent, form.tbPingSent.Text)

        ' A second Start of the same host resets the counters but lists the host only once.
        form.btGo.PerformClick()
        Assert.Equal("0", form.tbPingSent.Text)
        Assert.Equal({"127.0.0.1"}, Listed(form))
    End Sub

    <Fact>
    Public Sub FailingPingsCountConsecutiveFailsAndKeepTheHighestAsANumber()
        Dim form = OpenForm()
        form.cbHostToPing.Text = "127.0.0.2"
        ' Each failing tick blocks for the ping's timeout, longer than Timer1's interval, so the next tick is
        ' always due and pumping would never return: the test lets one tick run at a time.
        AddHandler form.Timer1.Tick, Sub() form.Timer1.Enabled = False
        form.btGo.PerformClick()

        form.tbNumConsecutiveFails.Text = "9"
        form.tbMaxConsecutiveFails.Text = "9"
        PumpUntil(Function() form.tbPingSent.Text = "1")
        Assert.Equal({"0", "10", "10"}, {form.tbPingsReceived.Text, form.tbNumConsecutiveFails.Text, form.tbMaxConsecutiveFails.Text})

        form.tbMaxConsecutiveFails.Text = "20"
        form.Timer1.Enabled = True
        PumpUntil(Function() form.tbPingSent.Text = "2")
        Assert.Equal({"11", "20"}, {form.tbNumConsecutiveFails.Text, form.tbMaxConsecutiveFails.Text})

        ' A host name that cannot be resolved counts as one more failure.
        form.cbHostToPing.Text = "no.such.host.invalid"
        form.Timer1.Enabled = True
        PumpUntil(Function() form.tbPingSent.Text = "3")
        Assert.Equal({"0", "12"}, {form.tbPingsReceived.Text, form.tbNumConsecutiveFails.Text})
    End Sub

    <Fact>
    Public Sub ClosingSavesTheHistoryForTheNextForm()
        Dim form = OpenForm()
        form.cbHostToPing.Text = "127.0.0.1"
        form.btGo.PerformClick()
        form.btGo.PerformClick()

        form.Close()

        Assert.Equal({"127.0.0.1"}, File.ReadAllLines("kping.ini"))
        Assert.Equal({"127.0.0.1"}, Listed(OpenForm()))
    End Sub

    <Fact>
    Public Sub DeleteHistoryEmptiesTheListAndDeletesTheFile()
        File.WriteAllLines("kping.ini", {"a.example"})
        Dim form = OpenForm()

        form.btDelHistory.PerformClick()

        Assert.Empty(form.cbHostToPing.Items)
        Assert.False(File.Exists("kping.ini"))
    End Sub

    <Fact>
    Public Sub StartWithNoHostShowsAMessageAndStartsNothing()
        Dim form = OpenForm()
        form.cbHostToPing.Text = ""
        Dim message As String = Nothing
        ' The message box is modal: this timer ticks inside its loop, reads its text and closes it.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(open) open IsNot form).ToArray()
                    message = String.Join("|", dialog.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Select(Function(field) TryCast(field.GetValue(dialog), String)))
                    dialog.Close()
                Next
            End Sub
        closer.Start()

        form.btGo.PerformClick()
        closer.Dispose()

        Assert.Contains("No host entered", message)
        Assert.Equal("Start", form.btGo.Text)
        Assert.False(form.Timer1.Enabled)
        Assert.Empty(form.cbHostToPing.Items)
    End Sub
End Class
