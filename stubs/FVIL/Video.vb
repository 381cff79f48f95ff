' Stand-in for the FVC06 capture board, one channel of it as the vendor's vision library (FVIL)
' opens it. No board is here: the channel keeps its settings, makes a synthetic frame at each grab,
' and writes each call and each value it is given to standard output, e.g. "FVC06 ch0 ExposureTime=2000".
' Its error codes, in ErrorCode and in the CFviException that every failing call throws:
'   1  the library is not set up            2  the channel is already open
'   3  the channel is not open              4  the INI file cannot be read
'   5  a value in the INI file is no number 6  the serial line is not open
Imports System.Globalization
Imports FVIL.Data

Namespace FVIL.Video

    Public Structure CFviTriggerCycleTime
        Public Mode As UInteger
        Public Time As Double
    End Structure

    Public Structure CFviLineSensorMode
        Public LsEnable As UInteger
        Public EncEnable As UInteger
    End Structure

    Public Structure CFviEncoderParam
        Public Signal As UInteger
        Public Mlt As UInteger
        Public Start As UInteger
        Public Pulse As UInteger
        Public Init As UInteger
        Public Comp1 As UInteger
        Public Comp2 As UInteger
    End Structure

    Public Class CFviVideoFVC06
        Public Const ErrNotSetUp As Integer = 1
        Public Const ErrAlreadyOpen As Integer = 2
        Public Const ErrNotOpen As Integer = 3
        Public Const ErrIniRead As Integer = 4
        Public Const ErrIniValue As Integer = 5
        Public Const ErrSioNotOpen As Integer = 6

        Private Shared ReadOnly IniKeys As String() = {"Width", "Height", "Trigger", "ExposureTime", "CycleTimeMode", "CycleTime", _
            "LsEnable", "EncEnable", "Signal", "Mlt", "Start", "Pulse", "Comp1", "Comp2", "Init"}

        Private m_open As Boolean
        Private m_channel As Integer
        Private m_errorCode As Integer
        Private m_frame As Integer
        Private m_width As Integer = 640
        Private m_height As Integer = 480
        Private m_trigger As UInteger
        Private m_exposureTime As UInteger = 1000
        Private m_cycleTime As New CFviTriggerCycleTime With {.Time = 1000}
        Private m_lineSensorMode As CFviLineSensorMode
        Private m_encoderParam As CFviEncoderParam
        Private ReadOnly m_sio As CFviVideoSio

        Public Sub New()
            m_sio = New CFviVideoSio(Me)
        End Sub

        ' The code of the last call, 0 when it succeeded.
        Public ReadOnly Property ErrorCode() As Integer
            Get
                Return m_errorCode
            End Get
        End Property

        Public ReadOnly Property IsOpen() As Boolean
            Get
                Return m_open
            End Get
        End Property

        Public ReadOnly Property Sio() As CFviVideoSio
            Get
                Return m_sio
            End Get
        End Property

        Friend Sub Begin(ByVal func As String)
            m_errorCode = 0
            If Not m_open Then Throw Fail(ErrNotOpen, func)
        End Sub

        Friend Function Fail(ByVal code As Integer, ByVal func As String) As CFviException
            m_errorCode = code
            Return New CFviException(code, func)
        End Function

        Private Sub Report(ByVal text As String)
            Console.WriteLine("FVC06 ch{0} {1}", m_channel, text)
        End Sub

        ''' <summary>
        ''' The stub ignores board and option and opens no hardware, whereas the real FVIL class
        ''' opens the given channel on the given FVC06 board.
        ''' </summary>
        Public Sub Open(ByVal board As Integer, ByVal channel As Integer, ByVal [option] As Integer)
            m_errorCode = 0
            If Not _SetUp.IsReady Then Throw Fail(ErrNotSetUp, "Open")
            If m_open Then Throw Fail(ErrAlreadyOpen, "Open")
            m_open = True
            m_channel = channel
            Report("Open")
        End Sub

        Public Sub Close()
            Begin("Close")
            m_sio.Close()
            m_open = False
            Report("Close")
        End Sub

        ' Reads the file's "Key=Value" lines into the channel's settings; other lines are passed over.
        Public Sub LoadIniFile(ByVal path As String)
            Begin("LoadIniFile")
            Dim lines As String()
            Try
                lines = System.IO.File.ReadAllLines(path)
            Catch ex As Exception
                Throw Fail(ErrIniRead, "LoadIniFile")
            End Try
            Report("LoadIniFile " & path)
            For Each line As String In lines
                Dim pos As Integer = line.IndexOf("="c)
                If pos < 0 Then Continue For
                Dim key As String = line.Substring(0, pos).Trim()
                If Array.IndexOf(IniKeys, key) < 0 Then Continue For
                Dim value As Double
                If Not Double.TryParse(line.Substring(pos + 1).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, value) OrElse value < 0 Then
                    Throw Fail(ErrIniValue, "LoadIniFile")
                End If
                Select Case key
                    Case "Width" : m_width = CInt(value)
                    Case "Height" : m_height = CInt(value)
                    Case "Trigger" : m_trigger = CUInt(value)
                    Case "ExposureTime" : m_exposureTime = CUInt(value)
                    Case "CycleTimeMode" : m_cycleTime.Mode = CUInt(value)
                    Case "CycleTime" : m_cycleTime.Time = value
                    Case "LsEnable" : m_lineSensorMode.LsEnable = CUInt(value)
                    Case "EncEnable" : m_lineSensorMode.EncEnable = CUInt(value)
                    Case "Signal" : m_encoderParam.Signal = CUInt(value)
                    Case "Mlt" : m_encoderParam.Mlt = CUInt(value)
                    Case "Start" : m_encoderParam.Start = CUInt(value)
                    Case "Pulse" : m_encoderParam.Pulse = CUInt(value)
                    Case "Init" : m_encoderParam.Init = CUInt(value)
                    Case "Comp1" : m_encoderParam.Comp1 = CUInt(value)
                    Case "Comp2" : m_encoderParam.Comp2 = CUInt(value)
                End Select
                Report(key & "=" & value.ToString(CultureInfo.InvariantCulture))
            Next
        End Sub

        ' Sizes the image to the channel's width and height.
        Public Sub ChangeImageSize(ByVal image As CFviImage)
            Begin("ChangeImageSize")
            image.Resize(m_width, m_height)
        End Sub

        ' Fills the image with a gradient that moves 4 pixels at each grab.
        Public Sub GrabImageSync(ByVal image As CFviImage)
            Begin("GrabImageSync")
            image.Resize(m_width, m_height)
            m_frame += 1
            Dim pixels As Byte() = image.Pixels
            For y As Integer = 0 To m_height - 1
                For x As Integer = 0 To m_width - 1
                    pixels(y * m_width + x) = CByte((x + y \ 2 + 4 * m_frame) And 255)
                Next
            Next
        End Sub

        Public Property Trigger() As UInteger
            Get
                Begin("Trigger")
                Return m_trigger
            End Get
            Set(ByVal value As UInteger)
                Begin("Trigger")
                m_trigger = value
                Report("Trigger=" & value)
            End Set
        End Property

        Public Property ExposureTime() As UInteger
            Get
                Begin("ExposureTime")
                Return m_exposureTime
            End Get
            Set(ByVal value As UInteger)
                Begin("ExposureTime")
                m_exposureTime = value
                Report("ExposureTime=" & value)
            End Set
        End Property

        Public Property TriggerCycleTime() As CFviTriggerCycleTime
            Get
                Begin("TriggerCycleTime")
                Return m_cycleTime
            End Get
            Set(ByVal value As CFviTriggerCycleTime)
                Begin("TriggerCycleTime")
                m_cycleTime = value
                Report(String.Format(CultureInfo.InvariantCulture, "TriggerCycleTime Mode={0} Time={1}", value.Mode, value.Time))
            End Set
        End Property

        Public Property LineSensorMode() As CFviLineSensorMode
            Get
                Begin("LineSensorMode")
                Return m_lineSensorMode
            End Get
            Set(ByVal value As CFviLineSensorMode)
                Begin("LineSensorMode")
                m_lineSensorMode = value
                Report(String.Format("LineSensorMode LsEnable={0} EncEnable={1}", value.LsEnable, value.EncEnable))
            End Set
        End Property

        Public Property EncoderParam() As CFviEncoderParam
            Get
                Begin("EncoderParam")
                Return m_encoderParam
            End Get
            Set(ByVal value As CFviEncoderParam)
                Begin("EncoderParam")
                m_encoderParam = value
                Report(String.Format("EncoderParam Signal={0} Mlt={1} Start={2} Pulse={3} Init={4} Comp1={5} Comp2={6}", _
                    value.Signal, value.Mlt, value.Start, value.Pulse, value.Init, value.Comp1, value.Comp2))
            End Set
        End Property
    End Class

    ' The camera's serial line. The stand-in camera answers each request with the bytes it was sent.
    Public Class CFviVideoSio
        Private ReadOnly m_video As CFviVideoFVC06
        Private m_open As Boolean

        Friend Sub New(ByVal video As CFviVideoFVC06)
            m_video = video
        End Sub

        Public Sub Open()
            m_video.Begin("Sio.Open")
            m_open = True
        End Sub

        Public Function SendData(ByVal data As List(Of Byte), ByVal timeout As UInteger) As List(Of Byte)
            m_video.Begin("Sio.SendData")
            If Not m_open Then Throw m_video.Fail(CFviVideoFVC06.ErrSioNotOpen, "Sio.SendData")
            Return New List(Of Byte)(data)
        End Function

        ' Closing a line that is not open does nothing.
        Public Sub Close()
            m_open = False
        End Sub
    End Class

End Namespace
