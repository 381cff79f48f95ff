' Drives one FVC06 video device from a single form, with the frame shown in CFviImageView1. On
' show, a licence dialog must return OK, and then fnSetIniFile runs. fnSetIniFile picks an ini
' file, reads the channel number from its "Configuration=" line, opens the device, loads the ini
' and copies the device's settings into the controls. After that, each setting control reads a
' parameter structure from the device, changes one field and writes the whole structure back, but
' only while m_flgVideoOpened is True. Single and timer-driven grabs fill the shared m_image,
' which the view displays and the save button writes to a file.
Imports FVIL.GDI
Imports FVIL.Video

Public Class Form_FVC061CHSAMPLE
    ''' <summary>
    ''' Shared frame buffer: grabs write into it, CFviImageView1 displays it once formMain_Shown
    ''' binds it, and ButtonSaveImage_Click saves it through the view's Image property.
    ''' </summary>
    Dim m_image As New FVIL.Data.CFviImage
    Dim m_video As New FVIL.Video.CFviVideoFVC06
    ''' <summary>
    ''' Times each synchronous grab; the elapsed value goes to TextBoxTime with three decimals.
    ''' </summary>
    Dim m_timer As New FVIL.CFviTimeCounter()
    ''' <summary>
    ''' Last error code read from m_video after any caught exception, shown in the error box.
    ''' </summary>
    Dim intErr As Integer
    ''' <summary>
    ''' Empty when the browse dialog is cancelled; fnSetIniFile treats an empty path as a reason to
    ''' close the form.
    ''' </summary>
    Public m_strIniFilePath As String
    ''' <summary>
    ''' Set True only after m_video.Open succeeds; every settings handler and the timer grab do
    ''' nothing while it is False.
    ''' </summary>
    Dim m_flgVideoOpened As Boolean
    ''' <summary>
    ''' True while continuous grabbing runs on Timer1; the continue button, the reload button and a
    ''' failed tick all reset it.
    ''' </summary>
    Dim m_flgFreerun As Boolean

    Private Sub FormMainLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once at load, before any device is opened or image is grabbed.
        FVIL._SetUp.InitVisionLibrary()
        m_flgVideoOpened = False
        m_flgFreerun = False
        TextBoxTime.Text = "0"

        ' Item order in every combo box matters: the selected index is cast straight to the
        ' device's parameter value, and device values are shown by using them as the index.
        ComboBoxSignal.Items.Clear()
        ComboBoxSignal.Items.Add("AB相")
        ComboBoxSignal.Items.Add("A相")

        ComboBoxMlt.Items.Clear()
        ComboBoxMlt.Items.Add("1倍")
        ComboBoxMlt.Items.Add("2倍")
        ComboBoxMlt.Items.Add("4倍")

        ComboBoxStart.Items.Clear()
        ComboBoxStart.Items.Add("CPU")
        ComboBoxStart.Items.Add("外部トリガ")
        ComboBoxStart.Items.Add("Z相")

        ComboBoxPulse.Items.Clear()
        ComboBoxPulse.Items.Add("CW")
        ComboBoxPulse.Items.Add("CCW")

        ComboBoxInit.Items.Clear()
        ComboBoxInit.Items.Add("初期化する")
        ComboBoxInit.Items.Add("初期化しない")

        ComboBoxTrigger.Items.Clear()
        ComboBoxTrigger.Items.Add("ノーマル")
        ComboBoxTrigger.Items.Add("内部トリガ")
        ComboBoxTrigger.Items.Add("外部トリガ")
        ComboBoxTrigger.Items.Add("外部トリガ2")
        ' Setting the index here fires ComboBoxTrigger_SelectedIndexChanged, but m_flgVideoOpened
        ' is still False, so nothing is sent to the device.
        ComboBoxTrigger.SelectedIndex = 0

        ComboBoxCycleTimeMode.Items.Clear()
        ComboBoxCycleTimeMode.Items.Add("トリガ幅を含まない時間")
        ComboBoxCycleTimeMode.Items.Add("トリガ幅を含む時間")

    End Sub

    Private Sub formMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim dialog As New dialogLicence

        ' Any result other than OK closes the form before a device is opened or an ini file is
        ' asked for.
        If dialog.ShowDialog(Me) <> DialogResult.OK Then
            Me.Close()
            Return
        End If

        fnSetIniFile()
        ' Binds the shared buffer to the view only after fnSetIniFile, so the view and later grabs
        ' use the same object.
        CFviImageView1.Image = m_image

    End Sub

    Private Sub FormMainFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closes the device only if it was opened, so a form closed from the licence or ini
        ' dialogs skips Close.
        If m_flgVideoOpened Then
            m_video.Close()
            m_flgVideoOpened = False
        End If

    End Sub

    ''' <summary>
    ''' Asks for an ini file, reopens the device on the channel named in it, and loads the ini into
    ''' the device. It then copies the device's settings into the controls, so the change handlers
    ''' then reflect the device. Reached from formMain_Shown and ButtonReLoadIni_Click. Cancelling
    ''' the browse dialog in either case closes the whole form.
    ''' </summary>
    Private Sub fnSetIniFile()
        m_strIniFilePath = ""
        If (Form_BROWSEINI.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            m_strIniFilePath = Form_BROWSEINI.strIniFilePath
        End If

        If (0 < m_strIniFilePath.Length) Then
            Dim nCh As Integer = 0
            Try
                ' An already open device is closed first, so a reload opens the device again
                ' instead of stacking a second open.
                If (m_video.IsOpen) Then
                    m_video.Close()
                    m_flgVideoOpened = False
                End If

                '***オープン時にCh指定が必要[2008.11.12]
                Dim nCmp, nEndAddr, nBufferLen As Integer
                Dim StrCmp As String = "Configuration="
                Using sr As New System.IO.StreamReader(m_strIniFilePath)
                    Dim bEnd As Boolean = False

                    ' Only the first 14 characters of each line, the length of "Configuration=",
                    ' are compared. Shorter lines are compared whole and so cannot match.
                    nEndAddr = StrCmp.Length
                    While (bEnd = False)
                        Dim StrLine As String
                        Dim StrLtTarget As String
                        StrLine = sr.ReadLine()
                        nBufferLen = StrLine.Length
                        If (nBufferLen > nEndAddr) Then
                            nBufferLen = nEndAddr
                        End If
                        ' The loop stops at the first line whose prefix matches.
                        StrLtTarget = StrLine.Substring(0, nBufferLen)
                        nCmp = StrLtTarget.CompareTo(StrCmp)
                        If (0 = nCmp) Then
                            ' Only the single character after the "=" is taken as the channel. For
                            ' example, "Configuration=3" gives nCh = 3, and "Configuration=12"
                            ' also gives 1. A non-digit there makes CInt throw into the Catch
                            ' below.
                            nCh = CInt(StrLine.Substring(nEndAddr, 1))
                            bEnd = True
                        End If
                    End While
                End Using

                ' The channel read from the ini is the second argument; the other two are passed
                ' as -1.
                m_video.Open(-1, nCh, -1)
                m_flgVideoOpened = True
                ' Waits 350 ms after opening before the ini is loaded.
                System.Threading.Thread.Sleep(350)


                If (m_strIniFilePath.Length > 0) Then
                    m_video.LoadIniFile(m_strIniFilePath)
                End If
                ' Called after LoadIniFile, so m_image is handed to the device once the loaded
                ' settings are in place.
                m_video.ChangeImageSize(m_image)

                ' The flag is already True here, so each control update below fires its change
                ' handler. That handler reads the device value and writes the same value back.
                CheckLineSensorMode.Checked = (m_video.LineSensorMode.LsEnable <> 0UI)
                ChecEncoderMode.Checked = (m_video.LineSensorMode.EncEnable <> 0UI)

                ComboBoxSignal.SelectedIndex = CInt(m_video.EncoderParam.Signal)
                ComboBoxSignal.SelectedIndex = CInt(m_video.EncoderParam.Signal)
                ComboBoxMlt.SelectedIndex = CInt(m_video.EncoderParam.Mlt)
                ComboBoxStart.SelectedIndex = CInt(m_video.EncoderParam.Start)
                ComboBoxPulse.SelectedIndex = CInt(m_video.EncoderParam.Pulse)
                NumericUpDownComp1.Value = m_video.EncoderParam.Comp1
                NumericUpDownComp2.Value = m_video.EncoderParam.Comp2
                ComboBoxInit.SelectedIndex = CInt(m_video.EncoderParam.Init)

                ComboBoxTrigger.SelectedIndex = CType(m_video.Trigger, Integer)
                ComboBoxCycleTimeMode.SelectedIndex = CType(m_video.TriggerCycleTime.Mode, Integer)
                NumericUpDownExposure.Value = m_video.ExposureTime

                ' The cycle time is a Double on the device but the control takes a Decimal.
                NumericUpDownCycleTime.Value = System.Convert.ToDecimal(m_video.TriggerCycleTime.Time)

                ' Encoder settings are editable only while encoder mode is checked;
                ' ChecEncoderMode_CheckedChanged keeps this in step.
                GroupEncorderParam.Enabled = ChecEncoderMode.Checked

            Catch ex As Exception
                ' The open flag stays False if Open threw, so the settings controls remain inert
                ' until a successful reload.
                intErr = m_video.ErrorCode
                MessageBox.Show("ErrorCode= " & intErr.ToString, _
                                "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Else
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Grabs one frame synchronously into m_image, shows the elapsed time and repaints the view. It
    ''' does not check m_flgVideoOpened, so a grab with no open device ends in the error box.
    ''' </summary>
    Private Sub ButtonGrabOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabOne.Click
        Try
            m_timer.Start()
            m_video.GrabImageSync(m_image)
            Dim value As Double = m_timer.Stop()
            TextBoxTime.Text = value.ToString("0.000")
            CFviImageView1.Refresh()

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles continuous grabbing. Single grab is disabled while Timer1 runs, so both paths do not
    ''' write m_image at once.
    ''' </summary>
    Private Sub ButtonGrabContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabContinue.Click

        If (m_flgFreerun) Then
            ButtonGrabContinue.Text = "Grab Continue"
            ButtonGrabOne.Enabled = True
            m_flgFreerun = False
            Timer1.Enabled = False
        Else
            ButtonGrabContinue.Text = "Stop"
            ButtonGrabOne.Enabled = False
            m_flgFreerun = True
            ' Timer1Tick stops the timer during each grab, so the 100 ms runs between the end of
            ' one grab and the next tick, not from tick to tick.
            Timer1.Interval = 100
            Timer1.Start()
        End If
        ' Processes pending window messages so the button text and enabled state update at once.
        Application.DoEvents()

    End Sub

    Private Sub Timer1Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first keeps ticks from queuing while the synchronous grab blocks the UI thread.
        Timer1.Stop()
        Try
            If (True = m_flgVideoOpened) Then
                m_timer.Start()
                m_video.GrabImageSync(m_image)
                Dim value As Double = m_timer.Stop()
                TextBoxTime.Text = value.ToString("0.000")
            End If

            ' Restarted only after a grab that did not throw; a failure leaves the timer off.
            Timer1.Enabled = True
        Catch ex As Exception
            ' Puts the form back into the same stopped state as the continue button's stop branch,
            ' so one failed grab ends free-run.
            ButtonGrabContinue.Text = "Grab Continue"
            ButtonGrabOne.Enabled = True
            m_flgFreerun = False
            Timer1.Enabled = False
            intErr = m_video.ErrorCode

            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Runs after every tick, whether the grab succeeded or failed.
        CFviImageView1.Refresh()

    End Sub

    Private Sub ComboBoxTrigger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTrigger.SelectedIndexChanged
        Try
            If (True = m_flgVideoOpened) Then
                ' Index 0 to 3 of the list built in FormMainLoad goes straight to the Trigger
                ' property.
                m_video.Trigger = CUInt(ComboBoxTrigger.SelectedIndex)
                ' Waits 350 ms after changing the trigger, the same delay used after opening.
                System.Threading.Thread.Sleep(350)
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBoxCycleTimeMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCycleTimeMode.SelectedIndexChanged
        Try
            If (True = m_flgVideoOpened) Then
                ' Reads the whole structure, changes only Mode, and writes it back, so Time is
                ' kept as the device has it.
                Dim param As CFviTriggerCycleTime = m_video.TriggerCycleTime
                param.Mode = CUInt(ComboBoxCycleTimeMode.SelectedIndex)
                m_video.TriggerCycleTime = param
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub NumericUpDownCycleTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownCycleTime.ValueChanged
        Try
            If (True = m_flgVideoOpened) Then
                ' The same read-modify-write as the mode handler, changing only Time.
                Dim param As CFviTriggerCycleTime = m_video.TriggerCycleTime
                param.Time = System.Convert.ToDouble(NumericUpDownCycleTime.Value)
                m_video.TriggerCycleTime = param
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ExposureValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownExposure.ValueChanged
        Try
            If (True = m_flgVideoOpened) Then
                ' Convert.ToUInt32 rounds a fractional Decimal to the nearest whole number and
                ' throws on negative values. Either way, an exception ends up in the Catch.
                m_video.ExposureTime = System.Convert.ToUInt32(NumericUpDownExposure.Value)
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Stops free-run before the device is closed and reopened, so Timer1 does not grab during the
    ''' reload. Cancelling the browse dialog then closes the form.
    ''' </summary>
    Private Sub ButtonReLoadIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReLoadIni.Click

        If (m_flgFreerun) Then
            ButtonGrabContinue.Text = "Grab Continue"
            ButtonGrabOne.Enabled = True
            m_flgFreerun = False
            Timer1.Enabled = False
            Application.DoEvents()
        End If

        fnSetIniFile()

    End Sub

    Private Sub ButtonSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSaveImage.Click
        ' .Net 機能で SaveFileDialog を実装

        Dim dialog As New SaveFileDialog
        ' The first entry combines every extension, and the later entries narrow to one format
        ' each.
        dialog.Filter = "画像ファイル(*.bmp;*.dib;*.png;*.jpg;*.jpeg;*.tif;*.tiff;*.raw;*.pat)|*.bmp;*.dib;*.png;*.jpg;*.jpeg;*.tif;*.tiff;*.raw;*.pat"
        dialog.Filter += "|Bitmap ファイル (*.bmp;*.dib)|*.bmp;*.dib"
        dialog.Filter += "|Png ファイル (*.png)|*.png"
        dialog.Filter += "|Jpeg ファイル (*.jpg;*.jpeg)|*.jpg;*.jpeg"
        dialog.Filter += "|Tiff ファイル (*.tif;*.tiff)|*.tif;*.tiff"
        dialog.Filter += "|Raw ファイル (*.raw)|*.raw"
        dialog.Filter += "|すべてのファイル (*.*)|*.*"
        dialog.OverwritePrompt = True

        If (dialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            Try
                ' Saves whatever the view holds, which is the shared m_image bound in
                ' formMain_Shown.
                FVIL.File.Function.SaveImageFile(dialog.FileName, CFviImageView1.Image)
            Catch ex As FVIL.CFviException
                Dim exDesc As String = String.Format("ライブラリが例外を発行しました。code={0} func={1}", ex.ErrorCode, ex.Function)
                Select Case (ex.ErrorCode)
                    ' For library error codes 21 and 12, the message adds a hint suggesting the
                    ' Raw format.
                    Case 21, 12
                        exDesc &= vbCrLf & "サポートされていない画像オブジェクトです。"
                        exDesc &= vbCrLf & "Raw 形式で保存してください。"

                End Select
                MessageBox.Show(exDesc, _
                                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Catch ex As Exception
                MessageBox.Show(ex.Message, _
                "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub ButtonMag1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMag1.Click

        ' Resets the zoom to 1:1.
        CFviImageView1.Display.Magnification = 1.0
        CFviImageView1.Refresh()

    End Sub

    Private Sub ButtonFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFit.Click

        ' Lets the view choose the magnification that fits the image in the control.
        CFviImageView1.FitImageSize()
        CFviImageView1.Refresh()

    End Sub

    Private Sub ButtonPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlus.Click
        Dim mag As Double

        mag = CFviImageView1.Display.Magnification
        ' Steps up by 0.5 with no upper limit; for example, 1.0 becomes 1.5.
        mag += 0.5
        CFviImageView1.Display.Magnification = mag
        CFviImageView1.Refresh()

    End Sub


    Private Sub ButtonMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMinus.Click

        Dim mag As Double

        mag = CFviImageView1.Display.Magnification
        mag -= 0.5
        ' The floor keeps the zoom positive. For example, 0.5 minus 0.5 gives 0, which becomes
        ' 0.1, and 0.1 minus 0.5 gives -0.4, which also becomes 0.1. From 0.1, ButtonPlus then
        ' gives 0.6.
        If (mag <= 0) Then
            mag = 0.1
        End If
        CFviImageView1.Display.Magnification = mag
        CFviImageView1.Refresh()

    End Sub

    Private Sub CheckBoxAScope_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAscope.CheckedChanged
        ' Both the checked and indeterminate states turn the overlay on; only Unchecked turns it
        ' off.
        If (CheckBoxAscope.CheckState <> Windows.Forms.CheckState.Unchecked) Then
            CFviImageView1.Display.OverlayAscope.Enable = True
            CFviImageView1.Display.OverlayAscope.Active = True
        Else
            CFviImageView1.Display.OverlayAscope.Enable = False
            CFviImageView1.Display.OverlayAscope.Active = False
        End If
        CFviImageView1.Refresh()
    End Sub

    Private Sub ChecEncoderMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChecEncoderMode.CheckedChanged
        Try
            If m_flgVideoOpened Then
                Dim lineSensorMode As FVIL.Video.CFviLineSensorMode = m_video.LineSensorMode
                ' Convert.ToUInt32 turns True into 1 and False into 0; the structure is read whole
                ' and written back with only EncEnable changed.
                lineSensorMode.EncEnable = System.Convert.ToUInt32(ChecEncoderMode.Checked)
                m_video.LineSensorMode = lineSensorMode
            End If

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Runs even when no device is open, so the encoder group always follows the check box.
        GroupEncorderParam.Enabled = ChecEncoderMode.Checked
    End Sub

    Private Sub ButtonSendSIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSendSIO.Click
        ' The text box contents are sent as ASCII bytes.
        Dim requestData As New List(Of Byte)(System.Text.Encoding.ASCII.GetBytes(TextBoxSendData.Text))
        Dim responceData As New List(Of Byte)
        Try
            TextBoxRecieveData.Text = ""
            ' The serial port is opened for each send and closed in Finally, even after an
            ' exception.
            m_video.Sio.Open()
            ' The response comes back as a byte list and is shown as ASCII text.
            responceData = m_video.Sio.SendData(requestData, 0UI)
            Dim readByte() As Byte = responceData.ToArray
            Dim i As Integer
            For i = 0 To responceData.Count - 1
                TextBoxRecieveData.Text = System.Text.Encoding.ASCII.GetString(readByte)
            Next
        Catch ex As FVIL.CFviException
            Dim exDesc As String = String.Format("ライブラリが例外を発行しました。code={0} func={1}", ex.ErrorCode, ex.Function)
            MessageBox.Show(exDesc, _
                "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Runs on success and on both kinds of failure.
            m_video.Sio.Close()

        End Try
    End Sub

    Private Sub CheckLineSensorMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckLineSensorMode.CheckedChanged
        Try
            If m_flgVideoOpened Then
                Dim lineSensorMode As FVIL.Video.CFviLineSensorMode = m_video.LineSensorMode
                ' The same read-modify-write as ChecEncoderMode_CheckedChanged, changing only
                ' LsEnable.
                lineSensorMode.LsEnable = System.Convert.ToUInt32(CheckLineSensorMode.Checked)
                m_video.LineSensorMode = lineSensorMode
            End If

        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBoxSignal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSignal.SelectedIndexChanged

        Try
            If m_flgVideoOpened Then
                Dim encoder As CFviEncoderParam = m_video.EncoderParam
                ' Each encoder handler reads the full EncoderParam, changes one field from the
                ' control, and writes it back. The other encoder fields keep the device's values.
                encoder.Signal = CUInt(ComboBoxSignal.SelectedIndex)
                m_video.EncoderParam = encoder
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBoxMlt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMlt.SelectedIndexChanged
        Try
            If m_flgVideoOpened Then
                Dim encoder As CFviEncoderParam = m_video.EncoderParam
                ' The index selects one of the three multiplier entries listed in FormMainLoad.
                encoder.Mlt = CUInt(ComboBoxMlt.SelectedIndex)
                m_video.EncoderParam = encoder
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBoxStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStart.SelectedIndexChanged
        Try
            If m_flgVideoOpened Then
                Dim encoder As CFviEncoderParam = m_video.EncoderParam
                ' The index selects one of the three start sources listed in FormMainLoad.
                encoder.Start = CUInt(ComboBoxStart.SelectedIndex)
                m_video.EncoderParam = encoder
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBoxPulse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPulse.SelectedIndexChanged
        Try
            If m_flgVideoOpened Then
                Dim encoder As CFviEncoderParam = m_video.EncoderParam
                ' The index selects one of the two pulse direction entries.
                encoder.Pulse = CUInt(ComboBoxPulse.SelectedIndex)
                m_video.EncoderParam = encoder
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBoxInit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxInit.SelectedIndexChanged
        Try
            If m_flgVideoOpened Then
                Dim encoder As CFviEncoderParam = m_video.EncoderParam
                ' Index 0 or 1 picks between the two init choices in FormMainLoad.
                encoder.Init = CUInt(ComboBoxInit.SelectedIndex)
                m_video.EncoderParam = encoder
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub NumericUpDownComp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownComp1.ValueChanged
        Try
            If m_flgVideoOpened Then
                Dim encoder As CFviEncoderParam = m_video.EncoderParam
                ' Convert.ToUInt32 rounds a fractional Decimal and throws on negative values; any
                ' such exception ends in the Catch.
                encoder.Comp1 = Convert.ToUInt32(NumericUpDownComp1.Value)
                m_video.EncoderParam = encoder
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub NumericUpDownComp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownComp2.ValueChanged
        Try
            If m_flgVideoOpened Then
                Dim encoder As CFviEncoderParam = m_video.EncoderParam
                ' Same conversion and read-modify-write as Comp1, applied to Comp2.
                encoder.Comp2 = Convert.ToUInt32(NumericUpDownComp2.Value)
                m_video.EncoderParam = encoder
            End If
        Catch ex As Exception
            intErr = m_video.ErrorCode
            MessageBox.Show("ErrorCode= " & intErr.ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
