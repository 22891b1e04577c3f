' Stand-in for the motion controller's .NET library (Galil.Galil), which can't be had here. It talks
' to no device: each command is written to standard output, so that a run shows what the controller
' would receive.
Namespace Galil
    Public Class Galil
        Public address As String

        Public Function connection() As String
            Return "Controller stand-in, address """ & address & """"
        End Function

        Public Sub command(ByVal Command As String)
            Console.WriteLine(Command)
        End Sub
    End Class
End Namespace
