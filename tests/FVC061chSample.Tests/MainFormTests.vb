Imports System.Drawing

' One test for each thing the main form does, then the rules and error paths those rest on. Each
' runs the form with the stand-in board and stubs/FVC06.ini, answering its dialogs as a user would.
Public Class MainFormTests
    Private Shared ReadOnly Ini As String = UserSession.StubIni

    ''' <summary>
    ''' Writes the given lines to a new temporary file and returns its path, for INI files that
    ''' differ from the stock one. The stub's LoadIniFile does not care about the .tmp extension and
    ''' takes any Key=Value line whose key it knows.
    ''' </summary>
    Private Shared Function IniFile(ByVal ParamArray lines As String()) As String
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    Private Shared Sub Run(ByVal body As Action(Of UserSession))
        UserSession.Run(body)
    End Sub

    <Fact>
    Public Sub StartShowsMainWindowThenLicenceThenIniDialog()
        ' Dialogs records the dialogs in the order they were shown, so the licence must come
        ' before the INI dialog.
        Run(Sub(s)
                s.Start(Ini)
                Assert.Equal("FVC06 1Channel Sample", s.Form.Text)
                Assert.Equal({"dialogLicence", "Form_BROWSEINI"}, s.Dialogs)
                Assert.True(s.Form.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenChannelFillsControlsWithTheFilesValues()
        Run(Sub(s)
                s.Start(Ini)
                Assert.True(s.Board.IsOpen)
                ' The stub sizes images only to the channel's Width and Height, since
                ' ChangeImageSize and GrabImageSync both resize to them, so 800 by 600 shows that
                ' the file's values reached the board.
                Assert.Equal(800, s.View.Image.Width)
                Assert.Equal(600, s.View.Image.Height)
                Assert.Equal(1, s.Find(Of ComboBox)("ComboBoxTrigger").SelectedIndex)
                Assert.Equal(1, s.Find(Of ComboBox)("ComboBoxCycleTimeMode").SelectedIndex)
                Assert.Equal(2500D, s.Find(Of NumericUpDown)("NumericUpDownExposure").Value)
                Assert.Equal(3000D, s.Find(Of NumericUpDown)("NumericUpDownCycleTime").Value)
                Assert.True(s.Find(Of CheckBox)("CheckLineSensorMode").Checked)
                Assert.True(s.Find(Of CheckBox)("ChecEncoderMode").Checked)
                Assert.Equal({1, 2, 1, 1, 1}, {"Signal", "Mlt", "Start", "Pulse", "Init"}.Select(Function(n) s.Find(Of ComboBox)("ComboBox" & n).SelectedIndex))
                Assert.Equal(1200D, s.Find(Of NumericUpDown)("NumericUpDownComp1").Value)
                Assert.Equal(3400D, s.Find(Of NumericUpDown)("NumericUpDownComp2").Value)
                ' Any board call that failed during start-up would have put its error code here,
                ' as the error-path tests below expect, so the list must stay empty.
                Assert.Empty(s.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub GrabOneShowsTheFrameAndTheTime()
        Run(Sub(s)
                s.Start(Ini)
                s.Click("ButtonGrabOne")
                ' CFviTimeCounter.Stop gives milliseconds as a Double, and the box must show it
                ' with exactly three decimals, e.g. 12.345.
                Assert.Matches("^\d+\.\d{3}$", s.Find(Of TextBox)("TextBoxTime").Text)
                ' The synthetic frame is (x + y \ 2 + 4 * frame) And 255, so any grab leaves
                ' nonzero pixels; an image that was never grabbed into would be all zeros.
                Assert.Contains(s.View.Image.Pixels, Function(p) p <> 0)
            End Sub)
    End Sub

    <Fact>
    Public Sub GrabContinueGrabsUntilStop()
        Run(Sub(s)
                s.Start(Ini)
                s.Click("ButtonGrabContinue")
                Assert.Equal("Stop", s.Find(Of Button)("ButtonGrabContinue").Text)
                Assert.False(s.Find(Of Button)("ButtonGrabOne").Enabled)
                ' Pixel 0 is (4 * frame) And 255, which is 4 after the first grab. The first wait
                ' therefore ends once a grab has run, and the second once another has. It would
                ' read the same only if exactly 64 grabs passed between the reads, because 4 * 64
                ' is 256.
                UserSession.PumpUntil(Function() s.View.Image.Pixels(0) <> 0)
                Dim first As Byte = s.View.Image.Pixels(0)
                UserSession.PumpUntil(Function() s.View.Image.Pixels(0) <> first)
                Assert.NotEqual(first, s.View.Image.Pixels(0))
                s.Click("ButtonGrabContinue")
                Assert.Equal("Grab Continue", s.Find(Of Button)("ButtonGrabContinue").Text)
                Assert.True(s.Find(Of Button)("ButtonGrabOne").Enabled)
                Dim stopped As Byte = s.View.Image.Pixels(0)
                ' A condition that never holds makes PumpUntil run to its limit of 300, giving any
                ' leftover grab time to land; pixel 0 staying the same shows that none ran after
                ' Stop.
                UserSession.PumpUntil(Function() False, 300)
                Assert.Equal(stopped, s.View.Image.Pixels(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub TriggerModeIsSentToTheBoard()
        Run(Sub(s)
                s.Start(Ini)
                ' Setting SelectedIndex raises SelectedIndexChanged just as a user's pick would,
                ' and the board's Trigger must equal the index.
                s.Find(Of ComboBox)("ComboBoxTrigger").SelectedIndex = 3
                Assert.Equal(3UI, s.Board.Trigger)
            End Sub)
    End Sub

    <Fact>
    Public Sub CycleTimeModeAndCycleTimeAreSentToTheBoard()
        Run(Sub(s)
                s.Start(Ini)
                ' The board keeps mode and time in one CFviTriggerCycleTime that each set replaces
                ' whole. After the numeric box changes the time, the mode set from the combo box
                ' must therefore still be 0.
                s.Find(Of ComboBox)("ComboBoxCycleTimeMode").SelectedIndex = 0
                s.Find(Of NumericUpDown)("NumericUpDownCycleTime").Value = 1234D
                Assert.Equal(0UI, s.Board.TriggerCycleTime.Mode)
                Assert.Equal(1234.0, s.Board.TriggerCycleTime.Time)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExposureTimeIsSentToTheBoard()
        Run(Sub(s)
                s.Start(Ini)
                s.Find(Of NumericUpDown)("NumericUpDownExposure").Value = 4321D
                Assert.Equal(4321UI, s.Board.ExposureTime)
            End Sub)
    End Sub

    <Fact>
    Public Sub LineSensorAndEncoderModeAreSentAndTheEncoderGroupFollows()
        Run(Sub(s)
                s.Start(Ini)
                Dim encoder As CheckBox = s.Find(Of CheckBox)("ChecEncoderMode")
                Dim group As GroupBox = s.Find(Of GroupBox)("GroupEncorderParam")
                ' LsEnable and EncEnable share one CFviLineSensorMode that is set whole, so each
                ' box must send its own flag as 0 or 1 without resetting the other. The encoder
                ' parameter group must also follow the encoder box.
                s.Find(Of CheckBox)("CheckLineSensorMode").Checked = False
                Assert.Equal(0UI, s.Board.LineSensorMode.LsEnable)
                encoder.Checked = False
                Assert.Equal(0UI, s.Board.LineSensorMode.EncEnable)
                Assert.False(group.Enabled)
                encoder.Checked = True
                Assert.Equal(1UI, s.Board.LineSensorMode.EncEnable)
                Assert.True(group.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub EncoderParametersAreSentToTheBoard()
        Run(Sub(s)
                s.Start(Ini)
                ' Each index maps straight to the board value, e.g. index 2 gives Start 2, and all
                ' seven fields must arrive in the one CFviEncoderParam read back below.
                s.Find(Of ComboBox)("ComboBoxSignal").SelectedIndex = 0
                s.Find(Of ComboBox)("ComboBoxMlt").SelectedIndex = 0
                s.Find(Of ComboBox)("ComboBoxStart").SelectedIndex = 2
                s.Find(Of ComboBox)("ComboBoxPulse").SelectedIndex = 0
                s.Find(Of ComboBox)("ComboBoxInit").SelectedIndex = 0
                s.Find(Of NumericUpDown)("NumericUpDownComp1").Value = 11D
                s.Find(Of NumericUpDown)("NumericUpDownComp2").Value = 22D
                Dim p As FVIL.Video.CFviEncoderParam = s.Board.EncoderParam
                Assert.Equal({0UI, 0UI, 2UI, 0UI, 0UI, 11UI, 22UI}, {p.Signal, p.Mlt, p.Start, p.Pulse, p.Init, p.Comp1, p.Comp2})
            End Sub)
    End Sub

    <Fact>
    Public Sub ReloadStopsContinuousGrabAndOpensTheSecondFile()
        ' LoadIniFile skips Configuration because it is not among IniKeys. It takes Width 320,
        ' Trigger 2 and ExposureTime 777, which the controls and the image must then show, while
        ' the stock file's other settings stay on the board.
        Dim second As String = IniFile("Configuration=1", "Width=320", "Height=240", "Trigger=2", "ExposureTime=777")
        Run(Sub(s)
                s.Start(Ini, second)
                s.Click("ButtonGrabContinue")
                s.Click("ButtonReLoadIni")
                Assert.Equal("Grab Continue", s.Find(Of Button)("ButtonGrabContinue").Text)
                Assert.True(s.Find(Of Button)("ButtonGrabOne").Enabled)
                ' LoadIniFile needs an open channel, and Open on an open channel throws code 2
                ' (ErrAlreadyOpen). IsOpen with no message therefore shows that the reload ended
                ' with the channel open and no failing call.
                Assert.True(s.Board.IsOpen)
                Assert.Equal(2, s.Find(Of ComboBox)("ComboBoxTrigger").SelectedIndex)
                Assert.Equal(777D, s.Find(Of NumericUpDown)("NumericUpDownExposure").Value)
                Assert.Equal(320, s.View.Image.Width)
                Assert.Empty(s.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveImageWritesEachFormatByItsExtension()
        ' A new random folder for each run keeps files from an earlier run from satisfying the
        ' checks.
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Run(Sub(s)
                s.Start(Ini)
                s.Click("ButtonGrabOne")
                Dim image As FVIL.Data.CFviImage = s.View.Image
                ' Each name is queued as the save dialog's answer, and SaveImageFile picks the
                ' encoder from its extension; every file must read back at the grabbed 800 by 600
                ' size.
                For Each name As String In {"a.bmp", "a.png", "a.jpg", "a.tif"}
                    s.SaveFiles.Enqueue(IO.Path.Combine(folder, name))
                    s.Click("ButtonSaveImage")
                    Using bmp As New Bitmap(IO.Path.Combine(folder, name))
                        Assert.Equal(New Size(800, 600), bmp.Size)
                        ' ToBitmap writes each grey level to R, G and B alike, so R at (100, 50)
                        ' must match the byte at 50 * 800 + 100 = 40100; the margin of 8 lets
                        ' JPEG's lossy encoding pass.
                        Assert.InRange(CInt(bmp.GetPixel(100, 50).R), image.Pixels(50 * 800 + 100) - 8, image.Pixels(50 * 800 + 100) + 8)
                    End Using
                Next
                s.SaveFiles.Enqueue(IO.Path.Combine(folder, "a.raw"))
                s.Click("ButtonSaveImage")
                ' For .raw, SaveImageFile bypasses GDI+ and writes Pixels as they are, so the file
                ' must equal them byte for byte, 800 * 600 = 480000 bytes.
                Assert.Equal(image.Pixels, IO.File.ReadAllBytes(IO.Path.Combine(folder, "a.raw")))
                Assert.Empty(s.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub DisplaySizeButtonsChangeTheMagnification()
        Run(Sub(s)
                s.Start(Ini)
                ' Plus goes from 1.0 to 1.5. CFviImageView.Refresh then sets AutoScrollMinSize to
                ' the magnified image, 800 * 1.5 by 600 * 1.5 = 1200 by 900, but only while
                ' EnableScrollBar is on and an image is sized.
                s.Click("ButtonPlus")
                Assert.Equal(1.5, s.View.Display.Magnification)
                Assert.Equal(New Size(1200, 900), s.View.AutoScrollMinSize)
                s.Click("ButtonMag1")
                Assert.Equal(1.0, s.View.Display.Magnification)
                s.Click("ButtonFit")
                ' FitImageSize takes the smaller of the width and height ratios so that the whole
                ' image fits the tighter side; a 400 by 400 client, for example, gives min(0.5,
                ' 0.667) = 0.5.
                Dim size As Size = s.View.ClientSize
                Assert.Equal(Math.Min(size.Width / 800, size.Height / 600), s.View.Display.Magnification)
            End Sub)
    End Sub

    <Fact>
    Public Sub AscopeBoxShowsAndHidesTheProfile()
        Run(Sub(s)
                s.Start(Ini)
                s.Click("ButtonGrabOne")
                Dim box As CheckBox = s.Find(Of CheckBox)("CheckBoxAscope")
                ' The view paints the profile only while OverlayAscope.Enable is set, so the box
                ' must drive that flag both ways.
                box.Checked = True
                Assert.True(s.View.Display.OverlayAscope.Enable)
                Assert.True(RedPixels(s.View) > 0)
                box.Checked = False
                Assert.False(s.View.Display.OverlayAscope.Enable)
                Assert.Equal(0, RedPixels(s.View))
            End Sub)
    End Sub

    ''' <summary>
    ''' Counts pure red pixels down column 200, rows 0 to 399, of the view as drawn. The grey image
    ''' has equal R, G and B, so only the red A-scope line can match. The view must be at least 201
    ''' by 400, or GetPixel throws.
    ''' </summary>
    Private Shared Function RedPixels(ByVal view As Control) As Integer
        Using bmp As New Bitmap(view.Width, view.Height)
            view.DrawToBitmap(bmp, New Rectangle(Point.Empty, view.Size))
            Return Enumerable.Range(0, 400).Count(Function(y) bmp.GetPixel(200, y) = Color.FromArgb(255, 0, 0))
        End Using
    End Function

    <Fact>
    Public Sub SioSendShowsTheCamerasReply()
        Run(Sub(s)
                s.Start(Ini)
                ' The stub camera echoes what it is sent, so the receive box must show the same
                ' text. Sio.SendData would have thrown code 6 had the serial line not been opened
                ' first.
                s.Find(Of TextBox)("TextBoxSendData").Text = "ABC"
                s.Click("ButtonSendSIO")
                Assert.Equal("ABC", s.Find(Of TextBox)("TextBoxRecieveData").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowClosesTheChannel()
        Run(Sub(s)
                s.Start(Ini)
                ' In the stub, only CFviVideoFVC06.Close clears IsOpen, so closing the form must
                ' reach it.
                s.Form.Close()
                Assert.False(s.Board.IsOpen)
            End Sub)
    End Sub

    <Fact>
    Public Sub DecliningTheLicenceClosesTheFormWithNothingOpened()
        Run(Sub(s)
                ' Declining must stop start-up before the INI dialog, so only the licence dialog
                ' is recorded and no channel is opened.
                s.AcceptLicence = False
                s.Start(Ini)
                Assert.False(s.Form.Visible)
                Assert.Equal({"dialogLicence"}, s.Dialogs)
                Assert.False(s.Board.IsOpen)
            End Sub)
    End Sub

    <Fact>
    Public Sub CancellingTheIniDialogOrAnEmptyPathClosesTheForm()
        ' The test's name pairs Nothing with a cancelled INI dialog and the empty string with OK
        ' on an empty box, which Form_BROWSEINI passes on unchecked. Both must leave the form
        ' closed.
        For Each answer As String In {Nothing, ""}
            Run(Sub(s)
                    s.Start(answer)
                    Assert.False(s.Form.Visible)
                    Assert.False(s.Board.IsOpen)
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub IniFileWithoutChannelShowsTheErrorAndOpensNothing()
        ' One file has no Configuration line and the other has a letter for it, and both must fail
        ' before any channel opens. The message carries code 0 because no board call has failed,
        ' so the board's ErrorCode is still 0.
        Dim noLine As String = IniFile("Width=320")
        Dim letter As String = IniFile("Configuration=A")
        For Each path As String In {noLine, letter}
            Run(Sub(s)
                    s.Start(path)
                    Assert.Equal({"ErrorCode= 0"}, s.Messages)
                    Assert.False(s.Board.IsOpen)
                End Sub)
        Next
        ' After such a failed reload the channel is closed, and Grab One shows the board's error.
        Run(Sub(s)
                s.Start(Ini, noLine)
                s.Click("ButtonReLoadIni")
                s.Click("ButtonGrabOne")
                ' The first message comes from the failed reload. Grab One then calls
                ' GrabImageSync, whose Begin finds the channel closed and throws code 3
                ' (ErrNotOpen).
                Assert.Equal({"ErrorCode= 0", "ErrorCode= " & FVIL.Video.CFviVideoFVC06.ErrNotOpen}, s.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub FailedContinuousGrabStopsAndShowsTheError()
        Run(Sub(s)
                s.Start(Ini)
                s.Click("ButtonGrabContinue")
                ' Closing the board behind the form's back makes the next grab throw code 3 from
                ' Begin.
                s.Board.Close()
                UserSession.PumpUntil(Function() s.Messages.Count > 0)
                ' Close throws code 3 on a closed channel, and ClosingTheWindowClosesTheChannel
                ' shows that the form calls it when the window closes, so the channel is reopened
                ' here. The stub does not use Open's board and option arguments.
                s.Board.Open(-1, 0, -1)
                Assert.Equal({"ErrorCode= " & FVIL.Video.CFviVideoFVC06.ErrNotOpen}, s.Messages)
                Assert.Equal("Grab Continue", s.Find(Of Button)("ButtonGrabContinue").Text)
                Assert.True(s.Find(Of Button)("ButtonGrabOne").Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub MinusNeverGoesBelowOneTenth()
        Run(Sub(s)
                s.Start(Ini)
                ' Each Minus step takes 0.5 off and holds the result at 0.1 or above: 1.0 gives
                ' 0.5, then 0.5 gives 0.1 instead of 0, and Plus then adds 0.5 back to give 0.6.
                s.Click("ButtonMinus")
                Assert.Equal(0.5, s.View.Display.Magnification)
                s.Click("ButtonMinus")
                Assert.Equal(0.1, s.View.Display.Magnification)
                s.Click("ButtonPlus")
                ' Both values are rounded to 9 decimal places before comparing, so a sum such as
                ' 0.1 + 0.5 need not be exact.
                Assert.Equal(0.6, s.View.Display.Magnification, 9)
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingAnUnsupportedKindAdvisesRaw()
        Run(Sub(s)
                s.Start(Ini)
                ' SaveImageFile checks the extension before the image, so .pat fails with code 21
                ' (ErrFileType) whatever the image holds. The single message must carry that code
                ' and the function name, and advise saving in Raw format instead.
                s.SaveFiles.Enqueue(IO.Path.Combine(IO.Path.GetTempPath(), "a.pat"))
                s.Click("ButtonSaveImage")
                Assert.Equal(1, s.Messages.Count)
                Assert.Contains("code=21 func=SaveImageFile", s.Messages(0))
                Assert.Contains("Raw 形式で保存してください。", s.Messages(0))
            End Sub)
    End Sub
End Class
