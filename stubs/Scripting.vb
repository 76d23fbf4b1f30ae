' Stand-in for the COM Scripting Runtime (FileSystemObject, Drive), which does not exist here.
' The drive of a path is the volume that holds it; its serial number is computed from that
' volume's device number (stat), so it differs from machine to machine and is never fixed.
Imports Mono.Unix.Native

Namespace Global.Scripting

    Public Class FileSystemObject

        ''' <summary>The name of the drive of a path: here the path itself, whose volume GetDrive reads.</summary>
        Public Function GetDriveName(path As String) As String
            Return path
        End Function

        Public Function GetDrive(driveSpec As String) As Drive
            Return New Drive(driveSpec)
        End Function
    End Class

    Public Class Drive
        Private ReadOnly percorso As String

        Friend Sub New(path As String)
            percorso = path
        End Sub

        ''' <summary>Serial number of the volume: its device number, folded into a positive Integer.</summary>
        Public ReadOnly Property SerialNumber As Integer
            Get
                Dim st As Stat
                If Syscall.stat(percorso, st) <> 0 Then Throw New IO.IOException("Drive " & percorso & " not found")
                Return CInt(st.st_dev Mod Integer.MaxValue)
            End Get
        End Property
    End Class

End Namespace
