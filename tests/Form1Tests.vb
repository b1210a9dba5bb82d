''' <summary>
''' Drives Form1 through its named controls against a module file that the PACNET stub loads.
''' ShowForm writes two modules' channel lines (slot 1 port 2 and slot 3 port 0) to a temp file,
''' points PACNET_MODULES at it, creates the form and fills the slot, port and channel boxes.
''' ClickClosingMessages presses a button while a timer closes and counts message boxes, and
''' ClickReadingConsole wraps that with Console capture.
''' </summary>
Public Class Form1Tests
    Private Shared Function ShowForm(ByVal slot As String, ByVal port As String, ByVal channel As String) As Form1
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, New String() {
            "1 2 0 3.25 SN-A0", "1 2 1 -0.5 SN-A1", "1 2 2 10",
            "3 0 0 7.5 SN-B0", "3 0 1 12.125 SN-B1", "3 0 2 0.75 SN-B2"})
        ' This is set before New Form1, so any UART.Open the form makes loads these modules.
        Environment.SetEnvironmentVariable("PACNET_MODULES", path)
        Dim form As New Form1()
        form.Show()
        form.Controls("comboBox_slot").Text = slot
        form.Controls("comboBox_port").Text = port
        form.Controls("textBox_channelNum").Text = channel
        Return form
    End Function

    ' Clicks the button and closes each message box it shows; returns how many it showed.
    Private Shared Function ClickClosingMessages(ByVal form As Form1, ByVal button As String) As Integer
        Dim shown As Integer = 0
        ' PerformClick runs synchronously, and a modal message box runs its own message loop that
        ' still dispatches this timer's ticks, so the box is closed instead of blocking the test.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        ' Each tick closes at most one window other than the form
                                        ' under test.
                                        If open IsNot form Then shown += 1 : open.Close() : Exit For
                                    Next
                                End Sub
        closer.Start()
        CType(form.Controls(button), Button).PerformClick()
        closer.Stop()
        Return shown
    End Function

    Private Shared Function ClickReadingConsole(ByVal form As Form1) As String()
        Dim output As New IO.StringWriter()
        Dim original As IO.TextWriter = Console.Out
        Console.SetOut(output)
        Try
            ClickClosingMessages(form, "button_readAIAll")
        Finally
            Console.SetOut(original)
        End Try
        Return output.ToString().Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub ReadAIShowsValueAndSerialOfChosenModuleChannel()
        Dim form As Form1 = ShowForm("3", "0", "1")
        ClickClosingMessages(form, "button_readAI")
        Assert.Equal(12.125F.ToString(), form.Controls("textBox_AIValue").Text)
        ' The stub zero-fills the serial buffer before copying the shorter serial into it, so
        ' trailing NUL characters are trimmed before comparing.
        Assert.Equal("SN-B1", form.Controls("textBox_sersorSN").Text.TrimEnd(ChrW(0)))
        form.Controls("textBox_channelNum").Text = ""
        Assert.Equal(1, ClickClosingMessages(form, "button_readAI"))
        form.Close()
    End Sub

    <Fact>
    Public Sub ReadAIAllWritesEveryChannelToConsole()
        Dim form As Form1 = ShowForm("1", "2", "")
        form.Controls("textBox_totalChannel").Text = "3"
        ' Channel 2's line has no serial field, so its brackets stay empty.
        Assert.Equal(New String() {
            "channel 0 ,value : " & 3.25F & " [ SN-A0 ]",
            "channel 1 ,value : " & -0.5F & " [ SN-A1 ]",
            "channel 2 ,value : 10 [  ]"},
            ClickReadingConsole(form))
        form.Controls("textBox_totalChannel").Text = "21"
        ' With 21 channels requested, the expected last line is channel 19 at value 0 with no
        ' serial, beyond the three channels in the file.
        Assert.Equal("channel 19 ,value : 0 [  ]", ClickReadingConsole(form).Last())
        form.Controls("comboBox_slot").Text = ""
        Assert.Equal(1, ClickClosingMessages(form, "button_readAIAll"))
        form.Close()
    End Sub
End Class
