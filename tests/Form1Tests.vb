Public Class Form1Tests

    Private Shared Function OpenForm(folder As String) As Form1
        Global.AirChecker.My.MySettings.Default.SaveFolder = folder
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub StartShowsTheClockEverySecondAndNoFolder()
        Using form = OpenForm("")
            Assert.Equal("File save Location not set! Click Set Folder above.", form.Label4.Text)
            Dim first As String = Nothing
            Dim deadline = Date.UtcNow.AddSeconds(3)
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
        settings.SaveFolder = "/tmp/air"
        settings.Save()
        settings.SaveFolder = ""
        settings.Reload()
        Using form As New Form1()
            form.Show()
            Assert.Equal("Recorded files will be saved to: /tmp/air\", form.Label4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllTicksAndClearsEveryHour()
        Using form = OpenForm("")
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

End Class
