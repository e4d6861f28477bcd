' Stand-in for the Windows shell object WScript.Shell (a host that can't be had here) and the trading
' application it drives: it writes each call with its argument as one line to the file that
' WSCRIPT_LOG names (standard output when unset), and AppActivate answers True, as for a running window.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace WScript
    <ProgId("WScript.Shell")>
    Public Class Shell
        Private folder As String = Environment.CurrentDirectory

        Private Shared Sub Log(line As String)
            Dim file = Environment.GetEnvironmentVariable("WSCRIPT_LOG")
            If String.IsNullOrEmpty(file) Then
                Console.WriteLine(line)
            Else
                IO.File.AppendAllText(file, line & Environment.NewLine)
            End If
        End Sub

        Public Property CurrentDirectory As String
            Get
                Return folder
            End Get
            Set(value As String)
                Log("CurrentDirectory " & value)
                folder = value
            End Set
        End Property

        Public Function Exec(command As String) As Object
            Log("Exec " & command)
            Return Nothing
        End Function

        Public Function AppActivate(title As Object) As Boolean
            Log("AppActivate " & CStr(title))
            Return True
        End Function

        Public Sub SendKeys(keys As String)
            Log("SendKeys " & keys)
        End Sub
    End Class
End Namespace
