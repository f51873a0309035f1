' Pty.vb - part of the stand-in for the lamp (a device), written for this project's tests.
' It opens one end of a pty pair straight through libc (no SerialPort, so no modem-line ioctls),
' puts it in raw mode so every byte (CR, 3, 4, 17, 19, 26, ...) passes untouched, and reads single
' bytes with a timeout.

Imports System.Runtime.InteropServices

Friend NotInheritable Class Pty
    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100
    Private Const POLLIN As Short = 1
    Private Const EINTR As Integer = 4
    Private Const EAGAIN As Integer = 11

    <StructLayout(LayoutKind.Sequential)>
    Private Structure PollFd
        Public Fd As Integer
        Public Events As Short
        Public REvents As Short
    End Structure

    <DllImport("libc", EntryPoint:="open", SetLastError:=True)>
    Private Shared Function c_open(path As String, flags As Integer) As Integer
    End Function
    <DllImport("libc", EntryPoint:="close", SetLastError:=True)>
    Private Shared Function c_close(fd As Integer) As Integer
    End Function
    <DllImport("libc", EntryPoint:="read", SetLastError:=True)>
    Private Shared Function c_read(fd As Integer, <[In], Out> buf As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="write", SetLastError:=True)>
    Private Shared Function c_write(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="poll", SetLastError:=True)>
    Private Shared Function c_poll(ByRef fds As PollFd, nfds As ULong, timeout As Integer) As Integer
    End Function
    <DllImport("libc", EntryPoint:="tcgetattr", SetLastError:=True)>
    Private Shared Function c_tcgetattr(fd As Integer, <[In], Out> termios As Byte()) As Integer
    End Function
    <DllImport("libc", EntryPoint:="tcsetattr", SetLastError:=True)>
    Private Shared Function c_tcsetattr(fd As Integer, action As Integer, termios As Byte()) As Integer
    End Function
    <DllImport("libc", EntryPoint:="cfmakeraw")>
    Private Shared Sub c_cfmakeraw(<[In], Out> termios As Byte())
    End Sub

    Private ReadOnly _fd As Integer
    Private ReadOnly _one(0) As Byte

    ''' <summary>Opens path read/write, without making it a controlling terminal, in raw mode.</summary>
    Public Sub New(path As String)
        _fd = c_open(path, O_RDWR Or O_NOCTTY)
        If _fd < 0 Then Throw New System.IO.IOException("cannot open " & path & " (errno " & Marshal.GetLastWin32Error() & ")")
        ' struct termios is 60 bytes on Linux; a larger buffer is harmless.
        Dim t(255) As Byte
        If c_tcgetattr(_fd, t) <> 0 Then Throw New System.IO.IOException(path & " is not a terminal (errno " & Marshal.GetLastWin32Error() & ")")
        c_cfmakeraw(t)        ' also sets VMIN 1, VTIME 0
        If c_tcsetattr(_fd, 0, t) <> 0 Then Throw New System.IO.IOException("tcsetattr failed on " & path)
    End Sub

    ''' <summary>One byte (0..255); -1 when nothing came within timeoutMs (negative: wait for ever);
    ''' -2 when the line is gone (the other end of the pty pair was closed).</summary>
    Public Function ReadByte(timeoutMs As Integer) As Integer
        Do
            Dim p As New PollFd With {.Fd = _fd, .Events = POLLIN}
            Dim r = c_poll(p, 1UL, timeoutMs)
            If r < 0 Then
                If Marshal.GetLastWin32Error() = EINTR Then Continue Do
                Return -2
            End If
            If r = 0 Then Return -1
            Dim n = c_read(_fd, _one, New IntPtr(1)).ToInt64()
            If n = 1 Then Return _one(0)
            If n < 0 Then
                Dim e = Marshal.GetLastWin32Error()
                If e = EINTR OrElse e = EAGAIN Then Continue Do
            End If
            Return -2
        Loop
    End Function

    Public Sub Write(data As Byte())
        Dim off = 0
        While off < data.Length
            Dim part(data.Length - off - 1) As Byte
            Array.Copy(data, off, part, 0, part.Length)
            Dim n = c_write(_fd, part, New IntPtr(part.Length)).ToInt64()
            If n < 0 Then
                Dim e = Marshal.GetLastWin32Error()
                If e = EINTR OrElse e = EAGAIN Then Continue While
                Throw New System.IO.IOException("write failed (errno " & e & ")")
            End If
            off += CInt(n)
        End While
    End Sub

    Public Sub Close()
        c_close(_fd)
    End Sub
End Class
