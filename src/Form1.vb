' Records audio from the default wave input in hour-long takes on a schedule set with check boxes,
' saving each take as a WAV named by date and hour and optionally converting it to MP3 with
' ffmpeg. Every second the timer rebuilds the day, time and file name in shared fields, then for
' each hour asks Due whether the HH:00:00 start or the HH:58:30 stop fell between the previous
' tick and this one. RecordHour opens an MCI capture under the alias capture and sets Recording;
' StopRecording saves and closes that alias and clears Recording. Form1_Load must seed ThisTick
' before the first tick, and the WAV name saved is the one built on the stopping tick.
Imports System.Text
Imports Microsoft.VisualBasic.FileIO.FileSystem

Public Class Form1

    ''' <summary>
    ''' Returns 0 on success; every call here passes no reply buffer, so only the return code is
    ''' read.
    ''' </summary>
    Private Declare Function mciSendString Lib "winmm.dll" (ByVal command As String, ByVal buffer As System.Text.StringBuilder, ByVal bufferSize As Integer, ByVal hwndCallback As IntPtr) As Integer

    ''' <summary>
    ''' Kept with a trailing backslash after Form1_Load and folder setup, because every path below
    ''' is built by plain concatenation with a file name.
    ''' </summary>
    Private SaveLocation As String = My.Settings.SaveFolder
    Private TodayCode As String = ""
    Private HourCode As String = ""
    Private FileName As String = ""
    Private DayToday As String = ""
    Private TimeNow As String = ""
    Private HourMinutes As String = ""
    ''' <summary>
    ''' Holds "Yes" or "No", reset on each tick, and gates every start but no stop.
    ''' </summary>
    Private DayOK As String = "No"
    ''' <summary>
    ''' With LastTick this bounds the window that Due tests: a target counts only if it is after
    ''' LastTick and not after ThisTick.
    ''' </summary>
    Private ThisTick As Date
    Private LastTick As Date
    ''' <summary>
    ''' True from a successful open until the next StopRecording, and is the only condition each
    ''' stop checks besides its time.
    ''' </summary>
    Private Recording As Boolean = False


    ''' <summary>
    ''' Box N stands for the hour starting at N-1 o'clock, so CheckBox1 is midnight and CheckBox24
    ''' is 23:00.
    ''' </summary>
    Private Sub CheckBox25_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox25.CheckedChanged
        If CheckBox25.Checked = True Then
            CheckBox1.Checked = True
            CheckBox2.Checked = True
            CheckBox3.Checked = True
            CheckBox4.Checked = True
            CheckBox5.Checked = True
            CheckBox6.Checked = True
            CheckBox7.Checked = True
            CheckBox8.Checked = True
            CheckBox9.Checked = True
            CheckBox10.Checked = True
            CheckBox11.Checked = True
            CheckBox12.Checked = True
            CheckBox13.Checked = True
            CheckBox14.Checked = True
            CheckBox15.Checked = True
            CheckBox16.Checked = True
            CheckBox17.Checked = True
            CheckBox18.Checked = True
            CheckBox19.Checked = True
            CheckBox20.Checked = True
            CheckBox21.Checked = True
            CheckBox22.Checked = True
            CheckBox23.Checked = True
            CheckBox24.Checked = True
        End If
        ' Reads the state just applied, so exactly one of the two blocks runs.
        If CheckBox25.Checked = False Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox7.Checked = False
            CheckBox8.Checked = False
            CheckBox9.Checked = False
            CheckBox10.Checked = False
            CheckBox11.Checked = False
            CheckBox12.Checked = False
            CheckBox13.Checked = False
            CheckBox14.Checked = False
            CheckBox15.Checked = False
            CheckBox16.Checked = False
            CheckBox17.Checked = False
            CheckBox18.Checked = False
            CheckBox19.Checked = False
            CheckBox20.Checked = False
            CheckBox21.Checked = False
            CheckBox22.Checked = False
            CheckBox23.Checked = False
            CheckBox24.Checked = False
        End If
    End Sub

    Private Sub SetupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetupToolStripMenuItem.Click
        ' A cancelled dialog leaves both the setting and the in-memory folder unchanged.
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        SaveLocation = FolderBrowserDialog1.SelectedPath
        My.Settings.SaveFolder = SaveLocation
        My.Settings.Save()
        ' The stored setting has no trailing backslash; only the working copy gets one, matching
        ' what Form1_Load does.
        SaveLocation = SaveLocation + "\"
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A saved folder D:\Rec becomes D:\Rec\; an empty setting leaves just a backslash, which
        ' the label below flags.
        SaveLocation = My.Settings.SaveFolder + "\"

        If Not My.Settings.SaveFolder = "" Then
            Label4.Text = "Recorded files will be saved to: " + SaveLocation
        Else
            Label4.Text = "File save Location not set! Click Set Folder above."
        End If

        TodayCode = Format(Now, "MMddyy")
        HourCode = Now.ToString("HH") + "00"
        ' Has no extension here; the first tick rebuilds it with .wav before any recording can use
        ' it.
        FileName = TodayCode + "_" + HourCode
        ' Seeds the window so the first tick's LastTick is the load time; left at its default,
        ' every Due on the first tick would be true and all checked hours would start at once.
        ThisTick = Now

    End Sub

    ''' <summary>
    ''' Runs every 1000 ms. A start or stop fires on the first tick at or after its HH:mm:ss, so a
    ''' tick that comes late, or a second that no tick lands in, doesn't miss it.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        LastTick = ThisTick
        ThisTick = Now
        ' Day names and the date code are English and Gregorian in any culture, as the comparisons
        ' below and the file names expect.
        DayToday = Date.Now.ToString("dddd", Globalization.CultureInfo.InvariantCulture)
        TimeNow = Date.Now.ToString("HH:mm:ss")
        ' Two-digit hour plus "00", so a tick at 09:30 gives "0900".
        HourCode = Now.ToString("HH") + "00"
        TodayCode = Now.ToString("MMddyy", Globalization.CultureInfo.InvariantCulture)
        HourMinutes = Date.Now.ToString("mm")
        ' On the stop tick at 13:58:30 this gives a name ending _1300.wav, the same hour whose
        ' start opened the take.
        FileName = TodayCode + "_" + HourCode + ".wav"
        Label8.Text = DayToday + " - " + TimeNow

        DayOK = "No"
        ' CheckBox29 to CheckBox35 map Sunday to Saturday in order.
        If DayToday = "Sunday" And CheckBox29.Checked = True Then
            DayOK = "Yes"
        End If
        If DayToday = "Monday" And CheckBox30.Checked = True Then
            DayOK = "Yes"
        End If
        If DayToday = "Tuesday" And CheckBox31.Checked = True Then
            DayOK = "Yes"
        End If
        If DayToday = "Wednesday" And CheckBox32.Checked = True Then
            DayOK = "Yes"
        End If
        If DayToday = "Thursday" And CheckBox33.Checked = True Then
            DayOK = "Yes"
        End If
        If DayToday = "Friday" And CheckBox34.Checked = True Then
            DayOK = "Yes"
        End If
        If DayToday = "Saturday" And CheckBox35.Checked = True Then
            DayOK = "Yes"
        End If
        ' Each hour's start is tested before that hour's stop, so a window that spans both opens
        ' and then closes the take in that order.
        If DayOK = "Yes" And CheckBox1.Checked = True And Due("00:00:00") Then
            RecordHour()
        End If
        ' A stop runs for the take that is open, even if its day or hour box was cleared during it.
        If Recording And Due("00:58:30") Then
            StopRecording()
        End If
        If DayOK = "Yes" And CheckBox2.Checked = True And Due("01:00:00") Then
            RecordHour()
        End If
        If Recording And Due("01:58:30") Then
            StopRecording()
        End If
        If DayOK = "Yes" And CheckBox3.Checked = True And Due("02:00:00") Then
            RecordHour()
        End If
        If Recording And Due("02:58:30") Then
            StopRecording()
        End If
        If DayOK = "Yes" And CheckBox4.Checked = True And Due("03:00:00") Then
            RecordHour()
        End If
        If Recording And Due("03:58:30") Then
            StopRecording()
        End If
        If DayOK = "Yes" And CheckBox5.Checked = True And Due("04:00:00") Then
            RecordHour()
        End If
        If Recording And Due("04:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox6.Checked = True And Due("05:00:00") Then
            RecordHour()
        End If
        If Recording And Due("05:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox7.Checked = True And Due("06:00:00") Then
            RecordHour()
        End If
        If Recording And Due("06:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox8.Checked = True And Due("07:00:00") Then
            RecordHour()
        End If
        If Recording And Due("07:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox9.Checked = True And Due("08:00:00") Then
            RecordHour()
        End If
        If Recording And Due("08:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox10.Checked = True And Due("09:00:00") Then
            RecordHour()
        End If
        If Recording And Due("09:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox11.Checked = True And Due("10:00:00") Then
            RecordHour()
        End If
        If Recording And Due("10:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox12.Checked = True And Due("11:00:00") Then
            RecordHour()
        End If
        If Recording And Due("11:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox13.Checked = True And Due("12:00:00") Then
            RecordHour()
        End If
        If Recording And Due("12:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox14.Checked = True And Due("13:00:00") Then
            RecordHour()
        End If
        If Recording And Due("13:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox15.Checked = True And Due("14:00:00") Then
            RecordHour()
        End If
        If Recording And Due("14:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox16.Checked = True And Due("15:00:00") Then
            RecordHour()
        End If
        If Recording And Due("15:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox17.Checked = True And Due("16:00:00") Then
            RecordHour()
        End If
        If Recording And Due("16:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox18.Checked = True And Due("17:00:00") Then
            RecordHour()
        End If
        If Recording And Due("17:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox19.Checked = True And Due("18:00:00") Then
            RecordHour()
        End If
        If Recording And Due("18:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox20.Checked = True And Due("19:00:00") Then
            RecordHour()
        End If
        If Recording And Due("19:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox21.Checked = True And Due("20:00:00") Then
            RecordHour()
        End If
        If Recording And Due("20:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox22.Checked = True And Due("21:00:00") Then
            RecordHour()
        End If
        If Recording And Due("21:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox23.Checked = True And Due("22:00:00") Then
            RecordHour()
        End If
        If Recording And Due("22:58:30") Then
            StopRecording()
        End If

        If DayOK = "Yes" And CheckBox24.Checked = True And Due("23:00:00") Then
            RecordHour()
        End If
        ' Close to midnight, Due moves any target still ahead today back to yesterday, so this
        ' stop is not matched by a tick just after midnight.
        If Recording And Due("23:58:30") Then
            StopRecording()
        End If


    End Sub

    ''' <summary>
    ''' True when the clock passed the given HH:mm:ss after the last tick and by this one.
    ''' </summary>
    Private Function Due(time As String) As Boolean
        ' Tick at 14:00:00.3 after one at 13:59:59.3: Due("14:00:00") gives 14:00:00, which is not
        ' after ThisTick and is after LastTick, so true; on the next tick LastTick is 14:00:00.3,
        ' so false and each target fires once.
        Dim moment = ThisTick.Date + TimeSpan.Parse(time)
        ' At 00:00:00.4 with LastTick 23:59:59.4, "23:58:30" becomes yesterday 23:58:30, not after
        ' LastTick, so false, while "00:00:00" stays today and is true.
        If moment > ThisTick Then moment = moment.AddDays(-1)
        Return moment > LastTick
    End Function

    ''' <summary>
    ''' Sets or clears the weekday boxes, Monday through Friday.
    ''' </summary>
    Private Sub CheckBox26_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox26.CheckedChanged
        If CheckBox26.Checked = True Then
            CheckBox30.Checked = True
            CheckBox31.Checked = True
            CheckBox32.Checked = True
            CheckBox33.Checked = True
            CheckBox34.Checked = True
        End If
        If CheckBox26.Checked = False Then
            CheckBox30.Checked = False
            CheckBox31.Checked = False
            CheckBox32.Checked = False
            CheckBox33.Checked = False
            CheckBox34.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Sets or clears the weekend boxes, Sunday and Saturday.
    ''' </summary>
    Private Sub CheckBox27_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox27.CheckedChanged
        If CheckBox27.Checked = True Then
            CheckBox29.Checked = True
            CheckBox35.Checked = True
        End If
        If CheckBox27.Checked = False Then
            CheckBox29.Checked = False
            CheckBox35.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' The alias capture is the name StopRecording later saves and closes.
    ''' </summary>
    Private Sub RecordHour()
        Try
            Dim rc = mciSendString("open new type waveaudio alias capture", Nothing, 0, 0)
            Console.WriteLine(rc)
            If rc <> 0 Then
                Label3.Text = "Status: Could not record " + FileName
                Exit Sub
            End If
            ' Set right after the open succeeds, so the stop still closes the device even if the
            ' settings or record command below fail.
            Recording = True

            ' 44.1 kHz, two channels, 16 bits; the block alignment of 4 is 2 channels times 2
            ' bytes per sample. Only its return code is logged.
            rc = mciSendString("set capture samplespersec 44100 channels 2 bitspersample 16 alignment 4", Nothing, 0, 0)
            Console.WriteLine(rc)

            rc = mciSendString("record capture", Nothing, 0, 0)
            Console.WriteLine(rc)

            ' Only the record command's result decides the status text.
            If rc = 0 Then
                Label3.Text = "Status: Recording " + FileName
            Else
                Label3.Text = "Status: Could not record " + FileName
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    Private Sub StopRecording()
        ' Only a WAV that was saved is converted.
        Dim saved = False
        Try
            ' The path is quoted so a folder with spaces stays one argument to MCI.
            Dim rc = mciSendString("save capture """ + SaveLocation + FileName + """", Nothing, 0, 0)
            ' Compares the return code with 0 and stores that result.
            saved = rc = 0
            ' Close runs whether or not the save worked, so the alias is freed for the next hour's
            ' open.
            rc = mciSendString("close capture", Nothing, 0, 0)
            Recording = False
            If saved Then
                Label3.Text = "Status: Completed " + FileName
            Else
                Label3.Text = "Status: Could not save " + FileName
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        ' If an exception skipped the save, saved is still False and nothing is converted.
        If CheckBox28.Checked = True And saved Then
            Dim destFolder As String
            Dim wavFile As String
            Dim mp3File As String
            Dim arguments As String
            ' Copied into locals because the DoEvents loop below lets timer ticks run and rewrite
            ' FileName, TodayCode and HourCode while ffmpeg is still working.
            destFolder = SaveLocation
            wavFile = FileName
            ' Built from this tick's date and hour codes, so it matches the WAV name apart from
            ' the extension.
            mp3File = TodayCode + "_" + HourCode + ".mp3"
            ' With folder D:\Rec\ and WAV X.wav this gives -n -i "D:\Rec\X.wav" "D:\Rec\X.mp3".
            arguments = " -n -i """ + destFolder + wavFile + """ """ + destFolder + mp3File + """"
            ' Ticks go on while ffmpeg runs, so a long conversion doesn't hold up the next hour's
            ' start. With -n ffmpeg fails rather than wait to be asked to overwrite an MP3, and the
            ' WAV is deleted only when ffmpeg succeeded.
            Dim converter = Process.Start("c:\ffmpeg\ffmpeg.exe", arguments)
            ' Waits in 100 ms slices and keeps the form's messages, including timer ticks, flowing
            ' between them.
            Do Until converter.WaitForExit(100)
                Application.DoEvents()
            Loop
            If converter.ExitCode = 0 Then
                ' Uses the saved locals, so a tick during the conversion can't change which WAV is
                ' deleted.
                My.Computer.FileSystem.DeleteFile(destFolder + wavFile)
                Label11.Text = "MP3 File: " + destFolder + mp3File + " saved."
            Else
                Label11.Text = "MP3 File: " + destFolder + mp3File + " not saved."
            End If
        End If
    End Sub

End Class
