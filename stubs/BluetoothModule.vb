' Stand-in for the Bluetooth module, a device these machines lack. It opens a pseudo-terminal
' and answers, on its port, the AT commands that Main and Module1 send, from settings it keeps.
' Run alone it prints its port name and serves until it is stopped; tests may run it in-process.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Public Class BluetoothModule
    Implements IDisposable

    Private Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100
    ' The list positions of ATL0 to ATL7.
    Private Shared ReadOnly Speeds As String() = {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"}

    Public ReadOnly PortName As String
    Public AutoIdle As String = "1"
    Public Name As String = "BT-MODULE"
    Public ReadOnly Address As String = "00158300A1B2"
    Public Version As String = "dxtlyzm-20120518-linkit5.2,4600 Bytes"
    Public ReadOnly PowerClass As String = "2"
    Public Role As String = "0"
    Public Password As String = "1234"
    Public Speed As Integer = 3
    Public ReadOnly Paired As New List(Of String) From {"0011223344AA", "00158300C3D4"}
    ' While set, commands are taken in and left unanswered.
    Public Silent As Boolean

    Private ReadOnly master, slave As Integer
    Private stopping As Boolean

    Public Sub New()
        master = posix_openpt(O_RDWR Or O_NOCTTY)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then
            Throw New IO.IOException("No pseudo-terminal can be opened.")
        End If
        PortName = Marshal.PtrToStringAnsi(ptsname(master))
        ' Holding the line's own end open keeps it up while the program opens and closes it.
        slave = open(PortName, O_RDWR Or O_NOCTTY)
        Dim tio(127) As Byte
        tcgetattr(slave, tio)
        cfmakeraw(tio)
        tcsetattr(slave, 0, tio)
        Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Serve()
        Dim buf(255) As Byte
        Dim line As New StringBuilder
        Do
            Dim n As Integer = CInt(read(master, buf, New IntPtr(buf.Length)))
            If stopping Then Exit Do
            If n <= 0 Then Thread.Sleep(10)
            For Each c As Char In Encoding.ASCII.GetString(buf, 0, Math.Max(n, 0))
                If c <> vbLf Then
                    line.Append(c)
                    Continue For
                End If
                Dim reply As Byte() = Encoding.ASCII.GetBytes(Answer(line.ToString().TrimEnd(CChar(vbCr))))
                line.Clear()
                If Not Silent Then write(master, reply, New IntPtr(reply.Length))
            Next
        Loop
        close(slave)
        close(master)
    End Sub

    Private Function Answer(ByVal cmd As String) As String
        Dim value As String = Nothing
        Select Case cmd
            Case "AT"
            Case "AT+AUTO_IDLE?" : value = "+AUTO_IDLE=" & AutoIdle
            Case "AT+NAME?" : value = "+NAME=" & Name
            Case "AT+LADDR?" : value = "+LADDR=" & Address
            Case "AT+VERSION?" : value = "+VERSION=" & Version
            Case "AT+CLASS?" : value = "+CLASS=" & PowerClass
            Case "ATR?" : value = "+ROLE=" & Role
            Case "AT+PASSWORD1?" : value = "+PASSWORD1=" & Password
            Case "ATL?" : value = "+BAUD=" & Speeds(Speed)
            ' The list starts on a line of its own, one address a line.
            Case "AT+ADDR_LIST?" : value = "+ADDR_LIST=" & vbCrLf & String.Join(vbCrLf, Paired)
            Case "AT+AUTO_IDLE=0", "AT+AUTO_IDLE=1" : AutoIdle = cmd.Substring(13)
            Case "ATR0", "ATR1" : Role = cmd.Substring(3)
            Case "AT+CLEARADDR" : Paired.Clear()
            Case Else
                If cmd.StartsWith("AT+NAME=") Then
                    Name = cmd.Substring(8)
                ElseIf cmd.StartsWith("AT+PASSWORD1=") Then
                    Password = cmd.Substring(13)
                ElseIf cmd Like "ATL[0-7]" Then
                    Speed = CInt(cmd.Substring(3))
                Else
                    Return "ERROR" & vbCrLf
                End If
        End Select
        Return "OK" & vbCrLf & If(value Is Nothing, "", value & vbCrLf)
    End Function

    ' Wakes the serving thread with a byte on the line; it then closes both ends.
    Public Sub Dispose() Implements IDisposable.Dispose
        stopping = True
        write(slave, {10}, New IntPtr(1))
    End Sub

    Public Shared Sub Main()
        Dim m As New BluetoothModule
        Console.WriteLine(m.PortName)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    <DllImport("libc")> Private Shared Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function open(ByVal path As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function tcgetattr(ByVal fd As Integer, ByVal termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Shared Sub cfmakeraw(ByVal termios As Byte())
    End Sub
    <DllImport("libc")> Private Shared Function tcsetattr(ByVal fd As Integer, ByVal actions As Integer, ByVal termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Shared Function read(ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function write(ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function close(ByVal fd As Integer) As Integer
    End Function
End Class
