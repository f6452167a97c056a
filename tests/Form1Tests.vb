<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives Form1 as the program does: shown, controls found by name, buttons clicked.</summary>
Public Class Form1Tests
    ''' <summary>
    ''' Root folder on the recorder side. RecordNow writes here, and the CSV test reads the log from
    ''' here, so the tests need this path to exist and be writable.
    ''' </summary>
    Const Recorder As String = "/media/UsbDarAudios/"
    ''' <summary>
    ''' Destination named after the address typed into TextBox1. AssertArrive and the
    ''' Directory.Exists check resolve their relative paths against this folder.
    ''' </summary>
    Private ReadOnly Local As String = Application.StartupPath & "/127.0.0.1/"

    Public Sub New()
        ' xUnit builds a new instance for every test, so each test starts without this folder.
        ' Files left by an earlier test can therefore neither satisfy AssertArrive nor break the
        ' absence check in TypedHourArrivesAlone.
        If Directory.Exists(Local) Then Directory.Delete(Local, True)
    End Sub

    Private Shared Function Find(form As Form, name As String) As Control
        ' Passing True searches nested containers as well. Indexing (0) throws if no control has
        ' that name.
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Shows Form1 with 127.0.0.1 typed in, types the (name, text) pairs and clicks the button.
    ''' A timer returns the text of the MsgBox that the click shows, if any, and closes it.</summary>
    Private Shared Function Click(button As String, ParamArray typed As String()) As String
        Using form As New WindowsApplication1.Form1()
            form.Show()
            Find(form, "TextBox1").Text = "127.0.0.1"
            ' The arguments are read in pairs, name then text. For example, ("TextBox4", "3") sets
            ' TextBox4 to "3". An odd count fails on typed(i + 1).
            For i = 0 To typed.Length - 1 Step 2
                Find(form, typed(i)).Text = typed(i + 1)
            Next
            Dim message As String = Nothing
            ' Tick is raised through the UI message loop, which keeps running while a modal box is
            ' open. This lets the handler find and close the box that the click below is blocked
            ' on.
            Using timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick,
                    Sub()
                        For Each box As Form In Application.OpenForms
                            If box.Text = "Aviso!" Then
                                ' The box's text is read from its non-public msgbox_text field by
                                ' reflection. If no form titled "Aviso!" is open on any tick,
                                ' message stays Nothing.
                                message = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                                box.Close()
                                Exit For
                            End If
                        Next
                    End Sub
                timer.Start()
                ' The timer is started first because PerformClick returns only after the click
                ' handler does, and that happens only once the timer has closed its box.
                CType(Find(form, button), Button).PerformClick()
            End Using
            Return message
        End Using
    End Function

    ''' <summary>Waits, bounded, for the paths under the local 127.0.0.1 folder that pscp writes.</summary>
    Private Sub AssertArrive(ParamArray paths As String())
        ' Polls every 200 ms for at most 30 seconds.
        Dim deadline = DateTime.Now.AddSeconds(30)
        Do Until paths.All(Function(p) File.Exists(Local & p)) OrElse DateTime.Now > deadline
            Threading.Thread.Sleep(200)
        Loop
        ' Asserting per path after the wait names exactly which file is missing.
        For Each p In paths
            Assert.True(File.Exists(Local & p), p & " did not arrive")
        Next
    End Sub

    ''' <summary>Makes the recorder's folder for this hour on both microphones; returns it as Year/Month/Day/Hour.</summary>
    Private Shared Function RecordNow() As String
        ' Parts are not zero-padded: 14h on 9 March 2026 gives "2026/3/9/14", the same form as the
        ' Label3 check below.
        Dim hour = DateTime.Now.Year & "/" & DateTime.Now.Month & "/" & DateTime.Now.Day & "/" & DateTime.Now.Hour
        For Each mic In {"Mic1/", "Mic2/"}
            Directory.CreateDirectory(Recorder & mic & hour)
            ' Only the file's existence is checked after copying, so four bytes of text suffice.
            File.WriteAllText(Recorder & mic & hour & "/ahora.wav", "RIFF")
        Next
        Return hour
    End Function

    <Fact>
    Public Sub ShowsDateHourAndDownloadFolderOnStart()
        Dim now = DateTime.Now
        Using form As New WindowsApplication1.Form1()
            form.Show()
            Assert.Equal(now.Year & "/" & now.Month & "/" & now.Day & "/", Find(form, "Label3").Text)
            Assert.Equal(now.Hour.ToString(), Find(form, "Label5").Text)
            Assert.Equal(Application.StartupPath, Find(form, "TextBox2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub PingSaysAnsweringAddressResponds()
        Assert.Equal("DAR o PC con IP127.0.0.1 Respondiendo correctamente", Click("Button2"))
    End Sub

    ''' <summary>Runs in the test run's own network namespace, where ignoring echo requests only
    ''' silences that namespace's loopback.</summary>
    <Fact>
    Public Sub PingSaysSilentAddressDoesNotRespond()
        Const IgnoreEcho = "/proc/sys/net/ipv4/icmp_echo_ignore_all"
        Dim before = File.ReadAllText(IgnoreEcho)
        File.WriteAllText(IgnoreEcho, "1")
        Try
            Assert.Equal("DAR o PC con IP127.0.0.1 no responde", Click("Button2"))
        Finally
            ' Restoring in Finally keeps loopback answering pings in later tests even when the
            ' assert fails.
            File.WriteAllText(IgnoreEcho, before)
        End Try
    End Sub

    <Fact>
    Public Sub PingSaysEmptyOrUnknownAddressDoesNotRespond()
        ' An empty address leaves nothing between "IP" and " no responde".
        Assert.Equal("DAR o PC con IP no responde", Click("Button2", "TextBox1", ""))
        Assert.Equal("DAR o PC con IPno-such-host.invalid no responde", Click("Button2", "TextBox1", "no-such-host.invalid"))
    End Sub

    <Fact>
    Public Sub CurrentHourArrivesUnderItsDayFolder()
        Dim hour = RecordNow()
        Click("Button1")
        AssertArrive("Mic1/" & hour & "/ahora.wav", "Mic2/" & hour & "/ahora.wav")
    End Sub

    <Fact>
    Public Sub CurrentDayArrivesUnderItsMonthFolder()
        Dim hour = RecordNow()
        Click("Button3")
        AssertArrive("Mic1/" & hour & "/ahora.wav", "Mic2/" & hour & "/ahora.wav")
    End Sub

    <Fact>
    Public Sub TypedDayArrivesWithAllItsHours()
        ' This test creates no recordings, so the grabacion files under 2026/3/9 must already be
        ' in the recorder folder.
        Click("Button4", "TextBox3", "2026", "TextBox4", "3", "TextBox5", "9")
        AssertArrive("Mic1/2026/3/9/9/grabacion_00.wav", "Mic1/2026/3/9/14/grabacion_30.wav",
                     "Mic2/2026/3/9/9/grabacion_00.wav", "Mic2/2026/3/9/14/grabacion_30.wav")
    End Sub

    <Fact>
    Public Sub TypedHourArrivesAlone()
        Click("Button5", "TextBox6", "2026", "TextBox7", "3", "TextBox8", "9", "TextBox9", "14")
        AssertArrive("Mic1/2026/3/9/14/grabacion_00.wav", "Mic2/2026/3/9/14/grabacion_30.wav")
        ' Only hour 14 was requested, so the hour-9 folder that the day test copies must be
        ' absent.
        Assert.False(Directory.Exists(Local & "Mic1/2026/3/9/9"))
    End Sub

    <Fact>
    Public Sub CsvBringsTheLog()
        Click("Button6")
        AssertArrive("Registro.csv")
        ' Compares the two logs as text, so the copy must match the recorder's log in content, not
        ' merely exist.
        Assert.Equal(File.ReadAllText(Recorder & "Registro.csv"), File.ReadAllText(Local & "Registro.csv"))
    End Sub
End Class
