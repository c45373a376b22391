Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' The tests that show forms stay in this one class: Mono's form drawing is not thread-safe.
Public Class Form1Tests
    ''' <summary>
    ''' Resolves four directories above the test output folder, so the stubs folder must sit beside
    ''' the build tree.
    ''' </summary>
    Private Shared ReadOnly Stub As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "game-server"))
    ''' <summary>
    ''' The log sits next to the stub; the tests expect one line per launch, holding that launch's
    ''' arguments.
    ''' </summary>
    Private Shared ReadOnly Log As String = Path.Combine(Path.GetDirectoryName(Stub), "game-server.log")

    Private Shared Function OpenForm(title As String) As Form
        ' Finds a form by its caption, such as the file dialog or a message box, and returns
        ' Nothing when no open form has that title.
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = title)
    End Function

    ' Pumps the messages of the test's forms until done is true or the time runs out; returns done.
    Private Shared Function PumpUntil(done As Func(Of Boolean), Optional milliseconds As Integer = 10000) As Boolean
        ' Each pass lets DoEvents run timers, dialogs and worker completions on this thread, and
        ' the short sleep keeps the loop from spinning.
        Dim watch = Stopwatch.StartNew()
        Do Until done()
            If watch.ElapsedMilliseconds > milliseconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    Private Shared Function ShownForm() As Form1
        ' Removes any earlier log so each test starts with no launch recorded; File.Delete does
        ' not throw when the file is absent.
        File.Delete(Log)
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    <Fact>
    Sub TheProgramKeepsItsWindowOpen()
        ' Quotes the path so a folder with spaces still reaches mono as one argument.
        Dim program = Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UnturnedServerManager.exe") & """")
        Try
            ' WaitForExit returns False if the process is still running after 5000 ms, which is
            ' the passing case.
            Assert.False(program.WaitForExit(5000), "the program ended on its own")
        Finally
            ' Kill sits in Finally so the window never outlives the test, even when the assertion
            ' fails.
            program.Kill()
        End Try
    End Sub

    <Fact>
    Sub SelectExePicksTheFileInTheDialog()
        Using form = ShownForm()
            Dim opened As Boolean
            ' A Forms timer ticks on the UI thread inside the dialog's modal loop, which is the
            ' only way to drive the dialog while the click below blocks.
            Dim timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim dialog = OpenForm("Open")
                                       If dialog Is Nothing Then Return
                                       timer.Stop()
                                       opened = True
                                       ' Picks the file-name box by matching the dialog's current
                                       ' FileName, then types the stub path into it.
                                       dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = form.OpenFileDialog1.FileName).Text = Stub
                                       dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                   End Sub
            timer.Start()
            ' Blocks until the timer handler clicks Open.
            form.slt_exedir.PerformClick()
            timer.Dispose()
            Assert.True(opened, "the file dialog did not open")
            Assert.Equal(Stub, form.OpenFileDialog1.FileName)
        End Using
    End Sub

    <Fact>
    Sub StartLaunchesThePickedFileWithOneFlagOfEachPair()
        Using form = ShownForm()
            form.OpenFileDialog1.FileName = Stub
            form.tb_port.Text = "27015"
            form.tb_players.Text = "8"
            form.cb_gold.Checked = True
            form.Button1.PerformClick()
            ' Waiting first for one log line and then for an idle worker means the second click
            ' starts from a finished launch.
            Assert.True(PumpUntil(Function() File.Exists(Log) AndAlso File.ReadAllLines(Log).Length = 1), "nothing was launched")
            Assert.True(PumpUntil(Function() Not form.BackgroundWorker1.IsBusy))

            form.cb_gold.Checked = False
            form.cb_sync.Checked = True
            form.cb_PVP.Checked = True
            form.Button1.PerformClick()
            Assert.True(PumpUntil(Function() File.ReadAllLines(Log).Length = 2), "the second start launched nothing")
            ' Each unchecked box yields the opposite flag: gold off gives -normal, sync off gives
            ' -nosync, PVP off gives -pve.
            Assert.Equal({"-port=27015 -nographics-pei -players:8 -gold -nosync -pve -sv",
                          "-port=27015 -nographics-pei -players:8 -normal -sync -pvp -sv"}, File.ReadAllLines(Log))
        End Using
    End Sub

    ' The last case starts before any file is picked. Each case clicks Start again while the worker is busy.
    <Theory>
    <InlineData("port", "8", True)>
    <InlineData("27015", "eight", True)>
    <InlineData("27015", "8", False)>
    Sub APortOrPlayersThatIsNoNumberOrNoPickedFileShowsErrorAndLaunchesNothing(port As String, players As String, picked As Boolean)
        Using form = ShownForm()
            If picked Then form.OpenFileDialog1.FileName = Stub
            form.tb_port.Text = port
            form.tb_players.Text = players
            form.Button1.PerformClick()
            ' The second click arrives while the first may still keep the worker busy.
            form.Button1.PerformClick()
            Assert.True(PumpUntil(Function() OpenForm("Error") IsNot Nothing), "no Error box")
            Dim box = OpenForm("Error")
            ' Invoke closes the box on the thread that owns it.
            box.Invoke(Sub() box.Close())
            Assert.True(PumpUntil(Function() Not form.BackgroundWorker1.IsBusy))
            ' A False result here means no log appeared within 1000 ms.
            Assert.False(PumpUntil(Function() File.Exists(Log), 1000), "a file was launched")
        End Using
    End Sub
End Class
