' Stand-in for System.IO.Ports.SerialPort: Mono's never raises DataReceived and cannot open a
' pseudo-terminal with DtrEnable set. This one opens the device that PortName names, sends what
' Write is given, buffers what arrives and raises DataReceived from a background thread. The line
' settings (baud rate, parity, data bits, stop bits, DTR, buffer size) are kept, not applied.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Namespace Global.System.IO.Ports

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs
        Public ReadOnly Property EventType As SerialData

        Public Sub New(ByVal eventType As SerialData)
            Me.EventType = eventType
        End Sub
    End Class

    Public Class SerialErrorReceivedEventArgs
        Inherits EventArgs
        Public ReadOnly Property EventType As SerialError

        Public Sub New(ByVal eventType As SerialError)
            Me.EventType = eventType
        End Sub
    End Class

    Public Class SerialPort
        Inherits Component

        Private Structure PollFd
            Public Fd As Integer
            Public Events As Short
            Public REvents As Short
        End Structure

        <DllImport("libc", SetLastError:=True)> Private Shared Function open(ByVal path As String, ByVal flags As Integer) As Integer
        End Function
        <DllImport("libc", SetLastError:=True)> Private Shared Function read(ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
        End Function
        <DllImport("libc", SetLastError:=True)> Private Shared Function write(ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
        End Function
        <DllImport("libc")> Private Shared Function close(ByVal fd As Integer) As Integer
        End Function
        <DllImport("libc")> Private Shared Function poll(ByRef fds As PollFd, ByVal count As UInteger, ByVal timeout As Integer) As Integer
        End Function

        Private Const ReadWriteNoControllingTerminal As Integer = &H2 Or &H100
        Private Const PollIn As Short = 1

        Private Handle As Integer = -1
        Private Listener As Thread
        Private ReadOnly Received As New List(Of Byte)

        Public Event DataReceived As EventHandler(Of SerialDataReceivedEventArgs)
        Public Event ErrorReceived As EventHandler(Of SerialErrorReceivedEventArgs)

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property Parity As Parity = Parity.None
        Public Property DataBits As Integer = 8
        Public Property StopBits As StopBits = StopBits.One
        Public Property NewLine As String = vbLf
        Public Property DtrEnable As Boolean
        Public Property ReadBufferSize As Integer = 4096

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The serial devices of this machine, links among them.</summary>
        Public Shared Function GetPortNames() As String()
            Dim names As New List(Of String)
            For Each pattern As String In {"ttyS*", "ttyUSB*", "ttyACM*"}
                names.AddRange(Directory.GetFiles("/dev", pattern))
            Next
            Return names.ToArray()
        End Function

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return Handle >= 0
            End Get
        End Property

        ''' <summary>
        ''' BytesToRead answers on a closed port here, where the library throws
        ''' InvalidOperationException.
        ''' </summary>
        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock Received
                    Return Received.Count
                End SyncLock
            End Get
        End Property

        Public Sub Open()
            If IsOpen Then Throw New InvalidOperationException("The port is already open.")
            Dim fd As Integer = open(PortName, ReadWriteNoControllingTerminal)
            If fd < 0 Then Throw New IOException("Can not open " & PortName & " (error " & Marshal.GetLastWin32Error() & ")")
            Handle = fd
            Listener = New Thread(Sub() Listen(fd)) With {.IsBackground = True}
            Listener.Start()
        End Sub

        Public Sub Close()
            If Not IsOpen Then Return
            Dim fd As Integer = Handle
            Handle = -1
            Listener.Join()
            close(fd)
            DiscardInBuffer()
        End Sub

        Public Sub DiscardInBuffer()
            SyncLock Received
                Received.Clear()
            End SyncLock
        End Sub

        ''' <summary>
        ''' Likewise, ReadExisting works on a closed port. It gives an empty string there, since
        ''' Close empties the buffer, whereas the library throws.
        ''' </summary>
        Public Function ReadExisting() As String
            SyncLock Received
                Dim text As String = Encoding.ASCII.GetString(Received.ToArray())
                Received.Clear()
                Return text
            End SyncLock
        End Function

        Public Sub Write(ByVal text As String)
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            Dim bytes As Byte() = Encoding.ASCII.GetBytes(text)
            If CLng(write(Handle, bytes, New IntPtr(bytes.Length))) < 0 Then Throw New IOException("Can not write to " & PortName)
        End Sub

        Private Sub Listen(ByVal fd As Integer)
            Dim chunk(4095) As Byte
            While Handle = fd
                Dim ready As New PollFd With {.Fd = fd, .Events = PollIn}
                If poll(ready, 1, 50) <= 0 Then Continue While
                Dim count As Integer = CInt(read(fd, chunk, New IntPtr(chunk.Length)))
                If Handle <> fd Then Exit While
                If count > 0 Then
                    SyncLock Received
                        Received.AddRange(chunk.Take(count))
                    End SyncLock
                    RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs(SerialData.Chars))
                Else
                    ' An empty or failed read is reported as RXOver, which in the library means an
                    ' input buffer overflow. ReadBufferSize is never enforced here.
                    RaiseEvent ErrorReceived(Me, New SerialErrorReceivedEventArgs(SerialError.RXOver))
                    Thread.Sleep(200)
                End If
            End While
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
