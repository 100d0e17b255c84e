''' <summary>
''' Drives Form1 the way a user would and checks its labels and the files it writes. Tests set the
''' save folder in the stored settings before the form opens, then tick day and hour boxes. The Tick
''' helper freezes the clock and calls the form's timer handler directly, so a whole recording runs
''' in a few instant ticks. Recording tests use a fresh temporary folder so that file assertions see
''' only what that test wrote.
''' </summary>
Public Class Form1Tests

    ''' <summary>The stand-in's MCI, through which a test holds the device that Form1 uses.</summary>
    Private Declare Function mciSendString Lib "winmm.dll" (command As String, buffer As StringBuilder, bufferSize As Integer, hwndCallback As IntPtr) As Integer

    ''' <summary>
    ''' The folder must be in the settings before the form is built, because the form reads it when
    ''' it loads.
    ''' </summary>
    Private Shared Function OpenForm(folder As String) As Form1
        Global.AirChecker.My.MySettings.Default.SaveFolder = folder
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' A random name under the temp path gives each test its own empty folder.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Runs one tick of Form1's timer with the clock frozen at the given time.</summary>
    Private Shared Sub Tick(form As Form1, frozenAt As Date)
        ' The clock file's path comes from the environment, so the run must set
        ' FAKETIME_TIMESTAMP_FILE, or every recording test fails here.
        Dim clock = Environment.GetEnvironmentVariable("FAKETIME_TIMESTAMP_FILE")
        File.WriteAllText(clock, frozenAt.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture))
        Try
            ' The handler is private, so it is called by reflection with the form's own timer as
            ' sender, just as a real tick would.
            GetType(Form1).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form.Timer1, EventArgs.Empty})
        Finally
            ' Written in Finally so the frozen time does not outlive this tick, even if the
            ' handler throws.
            File.WriteAllText(clock, "+0")
        End Try
    End Sub

    ''' <summary>
    ''' Ticks the given day and "7 - 8 AM", then runs the ticks at 06:59:59, at 07:00:00 and, after
    ''' the given step, at 07:58:30 on Monday 2026-12-14, the last two the given seconds late.
    ''' Returns Label3's text after the 07:00:00 tick.
    ''' </summary>
    Private Shared Function RunSevenAm(form As Form1, day As CheckBox, Optional meanwhile As Action = Nothing, Optional late As Integer = 0) As String
        day.Checked = True
        form.CheckBox8.Checked = True
        ' VB date literals are always month/day/year, so this is 14 December 2026 whatever the
        ' culture; the form names the take 121426_0700 from it.
        Dim seven = #12/14/2026 7:00:00 AM#
        ' The tick one second before seven shows that nothing starts early.
        Tick(form, seven.AddSeconds(-1))
        Tick(form, seven.AddSeconds(late))
        Dim status = form.Label3.Text
        meanwhile?.Invoke()
        ' 3510 seconds is 58 min 30 s, so with late = 2 this tick lands at 07:58:32.
        Tick(form, seven.AddSeconds(3510 + late))
        Return status
    End Function

    <Fact>
    Public Sub StartShowsTheClockEverySecondAndNoFolder()
        Using form = OpenForm("")
            Assert.Equal("File save Location not set! Click Set Folder above.", form.Label4.Text)
            Dim first As String = Nothing
            Dim deadline = Date.UtcNow.AddSeconds(3)
            ' Waits up to three seconds for two different clock texts after the "Date and Time"
            ' placeholder, which proves the label updates on its own.
            Do While Date.UtcNow < deadline
                Application.DoEvents()
                If form.Label8.Text <> "Date and Time" Then
                    If first Is Nothing Then
                        first = form.Label8.Text
                    ElseIf form.Label8.Text <> first Then
                        Exit Do
                    End If
                End If
            Loop
            Assert.Matches("^" + Date.Now.ToString("dddd") + " - \d\d:\d\d:\d\d$", form.Label8.Text)
            Assert.NotEqual(first, form.Label8.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StoredFolderIsShownAtTheNextStart()
        Dim settings = Global.AirChecker.My.MySettings.Default
        ' Saving, blanking the value in memory and then reloading means the label can only show
        ' the folder if it was read back from storage.
        settings.SaveFolder = "/tmp/air"
        settings.Save()
        settings.SaveFolder = ""
        settings.Reload()
        Using form As New Form1()
            form.Show()
            ' The form adds a trailing backslash to the stored folder.
            Assert.Equal("Recorded files will be saved to: /tmp/air\", form.Label4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CancelledSetFolderKeepsTheStoredFolder()
        Using form = OpenForm("/tmp/air")
            ' The menu item opens a modal form, so PerformClick returns only after this timer
            ' closes that other form, which counts as a cancel.
            Dim closer As New Timer With {.Interval = 500}
            AddHandler closer.Tick, Sub()
                                        closer.Stop()
                                        Application.OpenForms.Cast(Of Form)().Single(Function(open) open IsNot form).Close()
                                    End Sub
            closer.Start()
            form.SetupToolStripMenuItem.PerformClick()
            Assert.Equal("/tmp/air", Global.AirChecker.My.MySettings.Default.SaveFolder)
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllTicksAndClearsEveryHour()
        Using form = OpenForm("")
            ' The hour boxes are CheckBox1 to CheckBox24 inside Panel1, looked up by name.
            Dim hours = Enumerable.Range(1, 24).Select(Function(n) CType(form.Panel1.Controls("CheckBox" & n), CheckBox)).ToList()
            form.CheckBox25.Checked = True
            Assert.All(hours, Sub(box) Assert.True(box.Checked))
            form.CheckBox25.Checked = False
            Assert.All(hours, Sub(box) Assert.False(box.Checked))
        End Using
    End Sub

    <Fact>
    Public Sub WeekdayAndWeekendBoxesTickTheirOwnDays()
        Using form = OpenForm("")
            ' CheckBox26 ticks and clears CheckBox30 to CheckBox34; CheckBox27 does the same for
            ' CheckBox29 and CheckBox35.
            Dim weekdays = {form.CheckBox30, form.CheckBox31, form.CheckBox32, form.CheckBox33, form.CheckBox34}
            form.CheckBox26.Checked = True
            Assert.All(weekdays, Sub(box) Assert.True(box.Checked))
            Assert.False(form.CheckBox29.Checked Or form.CheckBox35.Checked)
            form.CheckBox27.Checked = True
            Assert.True(form.CheckBox29.Checked And form.CheckBox35.Checked)
            form.CheckBox26.Checked = False
            Assert.All(weekdays, Sub(box) Assert.False(box.Checked))
            form.CheckBox27.Checked = False
            Assert.False(form.CheckBox29.Checked Or form.CheckBox35.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub TickedHourIsRecordedAndSavedAsWav()
        Dim folder = NewFolder()
        Using form = OpenForm(folder)
            Assert.Equal("Status: Recording 121426_0700.wav", RunSevenAm(form, form.CheckBox30))
            Assert.Equal("Status: Completed 121426_0700.wav", form.Label3.Text)
        End Using
        Dim wav = File.ReadAllBytes(Path.Combine(folder, "121426_0700.wav"))
        ' Bytes 0 to 3 and 8 to 15 of a WAV file hold "RIFF", "WAVE" and "fmt ".
        Assert.Equal("RIFFWAVEfmt ", Encoding.ASCII.GetString(wav, 0, 4) + Encoding.ASCII.GetString(wav, 8, 8))
        ' PCM format 1, two channels, 44100 Hz; the byte rate of 176400 is 44100 × 2 channels × 2
        ' bytes, so each block is 4 bytes of 16-bit samples.
        Assert.Equal({1S, 2S}, {BitConverter.ToInt16(wav, 20), BitConverter.ToInt16(wav, 22)})
        Assert.Equal({44100, 176400}, {BitConverter.ToInt32(wav, 24), BitConverter.ToInt32(wav, 28)})
        Assert.Equal({4S, 16S}, {BitConverter.ToInt16(wav, 32), BitConverter.ToInt16(wav, 34)})
        ' The data size equals the file length less 44, so the file has only the plain 44-byte
        ' header.
        Assert.Equal(wav.Length - 44, BitConverter.ToInt32(wav, 40))
    End Sub

    <Fact>
    Public Sub TakeRunsItsHourThroughLateTicksAndUntickedBoxes()
        Dim folder = NewFolder()
        Using form = OpenForm(folder)
            Dim untick = Sub()
                             form.CheckBox8.Checked = False
                             form.CheckBox30.Checked = False
                         End Sub
            ' Unticking both boxes mid-take and running both ticks two seconds late must still end
            ' the hour's recording normally.
            Assert.Equal("Status: Recording 121426_0700.wav", RunSevenAm(form, form.CheckBox30, untick, 2))
            Assert.Equal("Status: Completed 121426_0700.wav", form.Label3.Text)
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "121426_0700.wav")))
    End Sub

    <Fact>
    Public Sub TakeIsRecordedUnderAThaiCulture()
        Dim folder = NewFolder()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' th-TH uses the Buddhist calendar, where 2026 is 2569, so any culture-dependent
        ' formatting would give 121469 instead of 121426.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("th-TH")
        Try
            Using form = OpenForm(folder)
                RunSevenAm(form, form.CheckBox30)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.True(File.Exists(Path.Combine(folder, "121426_0700.wav")))
    End Sub

    <Fact>
    Public Sub BusyDeviceAndFailedSaveAreShown()
        Using form = OpenForm(NewFolder())
            ' Opening the alias first keeps Form1 from getting the device, so the take reports
            ' "Could not record"; the Finally frees it for later tests.
            mciSendString("open new type waveaudio alias capture", Nothing, 0, IntPtr.Zero)
            Try
                Assert.Equal("Status: Could not record 121426_0700.wav", RunSevenAm(form, form.CheckBox30))
            Finally
                mciSendString("close capture", Nothing, 0, IntPtr.Zero)
            End Try
        End Using
        Dim folder = NewFolder()
        Using form = OpenForm(folder)
            form.CheckBox28.Checked = True
            ' Deleting the folder while the take runs makes the save at 07:58:30 fail.
            RunSevenAm(form, form.CheckBox30, Sub() Directory.Delete(folder))
            Assert.Equal("Status: Could not save 121426_0700.wav", form.Label3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TakeIsSavedAsMp3WhenAsked()
        Dim folder = NewFolder()
        Using form = OpenForm(folder)
            form.CheckBox28.Checked = True
            ' The one-second pause leaves real audio to encode; afterwards only the MP3 may
            ' remain, so the WAV is removed once conversion succeeds.
            RunSevenAm(form, form.CheckBox30, Sub() Threading.Thread.Sleep(1000))
            Assert.Equal("MP3 File: " + folder + "\121426_0700.mp3 saved.", form.Label11.Text)
        End Using
        Assert.Equal({Path.Combine(folder, "121426_0700.mp3")}, Directory.GetFiles(folder))
        Assert.True(New FileInfo(Path.Combine(folder, "121426_0700.mp3")).Length > 0)
    End Sub

    <Fact>
    Public Sub FailedConversionKeepsTheWav()
        Dim folder = NewFolder()
        ' An MP3 already in the folder makes the conversion fail, and the assertions check that it
        ' is left as it was and the WAV is kept.
        File.WriteAllText(Path.Combine(folder, "121426_0700.mp3"), "older")
        Using form = OpenForm(folder)
            form.CheckBox28.Checked = True
            RunSevenAm(form, form.CheckBox30)
            Assert.Equal("MP3 File: " + folder + "\121426_0700.mp3 not saved.", form.Label11.Text)
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "121426_0700.wav")))
        Assert.Equal("older", File.ReadAllText(Path.Combine(folder, "121426_0700.mp3")))
    End Sub

    <Fact>
    Public Sub UntickedDayRecordsNothing()
        Dim folder = NewFolder()
        Using form = OpenForm(folder)
            ' CheckBox31 is not Monday's box, so the 7 AM hour is ticked but no recording starts.
            RunSevenAm(form, form.CheckBox31)
            Assert.Equal("Status: ", form.Label3.Text)
        End Using
        Assert.Empty(Directory.GetFiles(folder))
    End Sub

End Class
