''' <summary>
''' Starts the stand-in game (stubs/bio4) and reads and writes its memory from outside, through
''' /proc/PID/mem. Ending it ends the game.
''' </summary>
Public Class StandInGame
    Implements IDisposable

    Private ReadOnly Game As Process

    Public Sub New()
        Game = Process.Start(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/bio4"))
        ' The trainer looks the game up again at most once a second.
        Threading.Thread.Sleep(1100)
    End Sub

    Public Sub Poke(address As Integer, value As Single)
        Using Mem As New IO.FileStream("/proc/" & Game.Id & "/mem", IO.FileMode.Open, IO.FileAccess.Write)
            Mem.Seek(address, IO.SeekOrigin.Begin)
            Mem.Write(BitConverter.GetBytes(value), 0, 4)
        End Using
    End Sub

    Public Function Peek(address As Integer) As Single
        Dim Bytes(3) As Byte
        Using Mem As New IO.FileStream("/proc/" & Game.Id & "/mem", IO.FileMode.Open, IO.FileAccess.Read)
            Mem.Seek(address, IO.SeekOrigin.Begin)
            Mem.Read(Bytes, 0, 4)
        End Using
        Return BitConverter.ToSingle(Bytes, 0)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Game.Kill()
        Game.WaitForExit()
    End Sub
End Class
