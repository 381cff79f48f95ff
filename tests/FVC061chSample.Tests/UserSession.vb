Imports System.Reflection
Imports FVIL.Video
Imports FVC06_1chSample

' Runs the main form as the program does, on one UI thread for the whole run, and answers its
' dialogs from a Windows Forms timer as a user would: the licence, the INI dialog, the save dialog
' and the message boxes, whose texts it keeps.
Friend Class UserSession
    Implements IDisposable

    Public Shared ReadOnly StubIni As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/FVC06.ini"))

    ''' <summary>
    ''' Every Run posts one action here, and the single consumer thread runs them in order, so tests
    ''' never share the UI thread at the same time.
    ''' </summary>
    Private Shared ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    ''' <summary>
    ''' The shared initializer starts the consumer thread the first time the class is used.
    ''' </summary>
    Private Shared ReadOnly UiThread As Threading.Thread = StartUiThread()

    Public ReadOnly Form As New Form_FVC061CHSAMPLE
    Public AcceptLicence As Boolean = True
    Public ReadOnly IniFiles As New Queue(Of String)
    Public ReadOnly SaveFiles As New Queue(Of String)
    Public ReadOnly Dialogs As New List(Of String)
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks only while the UI thread pumps messages, whether through
    ''' DoEvents in PumpUntil or a modal dialog's own loop, so dialogs shown modally still get
    ''' answered.
    ''' </summary>
    Private WithEvents Answerer As New Timer With {.Interval = 30}
    ''' <summary>
    ''' Pressing a button can open another modal dialog whose loop raises Tick again; this flag
    ''' makes those nested ticks return at once.
    ''' </summary>
    Private m_answering As Boolean

    Private Shared Function StartUiThread() As Threading.Thread
        Dim thread As New Threading.Thread(Sub()
                                               ' GetConsumingEnumerable blocks until an action
                                               ' arrives and never ends, because Work is never
                                               ' marked complete; IsBackground lets the process
                                               ' exit anyway.
                                               For Each action As Action In Work.GetConsumingEnumerable()
                                                   action()
                                               Next
                                           End Sub)
        thread.IsBackground = True
        ' Windows Forms controls and the common dialogs need a single-threaded apartment.
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    ' Runs a test's body on the UI thread with a new session, and closes the session after it.
    Public Shared Sub Run(ByVal body As Action(Of UserSession))
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        ' Not disposed: after a time-out the UI thread may still set it.
        Dim done As New Threading.ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         Using session As New UserSession
                             body(session)
                         End Using
                     Catch ex As Exception
                         ' Capturing keeps the original stack trace, so the rethrow on the calling
                         ' thread shows where the test body failed.
                         failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                     End Try
                     done.Set()
                 End Sub)
        ' The wait covers the whole body, including every dialog answered and every PumpUntil
        ' inside it.
        If Not done.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("The UI thread did not finish the test.")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ' Shows the main form and waits until its Shown handler has run, the given INI files queued
    ' for the INI dialog (Nothing cancels it).
    Public Sub Start(ByVal ParamArray iniFiles As String())
        For Each path As String In iniFiles
            Me.IniFiles.Enqueue(path)
        Next
        Dim shown As Boolean = False
        AddHandler Form.Shown, Sub() shown = True
        ' The timer starts before Show, so dialogs opened from the form's Load or Shown handlers
        ' are answered.
        Answerer.Start()
        Form.Show()
        PumpUntil(Function() shown)
    End Sub

    Public Function Find(Of T As Control)(ByVal name As String) As T
        ' The search includes nested controls; the first match is taken, an empty result throws on
        ' the index, and the wrong type throws on the cast.
        Return CType(Form.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Click(ByVal name As String)
        Find(Of Button)(name).PerformClick()
    End Sub

    ' The form's own channel object.
    Public ReadOnly Property Board() As CFviVideoFVC06
        Get
            ' GetField returns Nothing if the form has no such private field, and GetValue then
            ' throws.
            Return CType(Form.GetType().GetField("m_video", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), CFviVideoFVC06)
        End Get
    End Property

    Public ReadOnly Property View() As FVIL.Forms.CFviImageView
        Get
            Return Find(Of FVIL.Forms.CFviImageView)("CFviImageView1")
        End Get
    End Property

    Public Shared Sub PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal timeoutMs As Integer = 10000)
        Dim watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        ' On time-out the loop just returns without an error, so callers must check the state they
        ' waited for.
        While Not condition() AndAlso watch.ElapsedMilliseconds < timeoutMs
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        If m_answering Then Return
        m_answering = True
        ' The snapshot is needed because pressing buttons and closing dialogs changes OpenForms
        ' during the loop.
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            ' A dialog still visible on a later tick is recorded in Dialogs again.
            If dialog Is Form OrElse Not dialog.Visible Then Continue For
            Dialogs.Add(dialog.GetType().Name)
            If TypeOf dialog Is dialogLicence Then
                Press(dialog, If(AcceptLicence, "OK", "Cancel"))
            ElseIf TypeOf dialog Is Form_BROWSEINI Then
                ' An empty queue is treated like a queued Nothing, so the INI dialog is cancelled.
                Dim path As String = If(IniFiles.Count > 0, IniFiles.Dequeue(), Nothing)
                If path Is Nothing Then
                    Press(dialog, "Cancel")
                Else
                    dialog.Controls.Find("TextBoxIniFilePath", True)(0).Text = path
                    Press(dialog, "OK")
                End If
            ElseIf dialog.GetType().Name = "MessageBoxForm" Then
                ' The message text is read through reflection from a private field of the box
                ' form.
                Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                dialog.Close()
            ElseIf dialog.Text = "Save As" AndAlso SaveFiles.Count = 0 Then
                Press(dialog, "Cancel")
            ElseIf dialog.Text = "Save As" Then
                ' Mono's file dialog: the editable box takes the file name.
                AllControls(dialog).OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = SaveFiles.Dequeue()
                Press(dialog, "Save")
            End If
        Next
        m_answering = False
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        ' Depth-first, with each control listed before its own children.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(child) {child}.Concat(AllControls(child)))
    End Function

    Private Shared Sub Press(ByVal dialog As Form, ByVal text As String)
        ' First throws InvalidOperationException if no button's text matches exactly.
        AllControls(dialog).OfType(Of Button)().First(Function(button) button.Text = text).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the timer stops its ticks, so nothing answers dialogs after the session ends.
        If Not Form.IsDisposed Then Form.Close()
        Answerer.Dispose()
    End Sub
End Class
