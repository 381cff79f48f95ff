' Stand-in for the vendor's vision library (FVIL): library set-up, timing and the library's exception.
Namespace FVIL

    Public Class _SetUp
        Friend Shared IsReady As Boolean

        ' The board refuses to open a channel before this has been called.
        Public Shared Sub InitVisionLibrary()
            IsReady = True
        End Sub
    End Class

    Public Class CFviTimeCounter
        Private ReadOnly m_watch As New System.Diagnostics.Stopwatch

        Public Sub Start()
            m_watch.Restart()
        End Sub

        ' Milliseconds since Start, finer than a millisecond.
        Public Function [Stop]() As Double
            m_watch.Stop()
            Return m_watch.Elapsed.TotalMilliseconds
        End Function
    End Class

    Public Class CFviException
        Inherits Exception

        Private ReadOnly m_errorCode As Integer
        Private ReadOnly m_function As String

        Public Sub New(ByVal errorCode As Integer, ByVal func As String)
            MyBase.New(String.Format("{0} failed: code={1}", func, errorCode))
            m_errorCode = errorCode
            m_function = func
        End Sub

        Public ReadOnly Property ErrorCode() As Integer
            Get
                Return m_errorCode
            End Get
        End Property

        ' The name of the library call that failed.
        Public ReadOnly Property [Function]() As String
            Get
                Return m_function
            End Get
        End Property
    End Class

End Namespace
