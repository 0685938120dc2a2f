' Stand-in for opening a link in the desktop's browser: under Mono 6.8, Process.Start of a URL with
' UseShellExecute never reaches xdg-open. Inside the LordaNia namespace this class shadows
' System.Diagnostics.Process for the program's calls and hands the URL to xdg-open.
Namespace LordaNia

    Public Class Process
        Public Shared Function Start(startInfo As Global.System.Diagnostics.ProcessStartInfo) As Global.System.Diagnostics.Process
            Return Start(startInfo.FileName)
        End Function

        Public Shared Function Start(fileName As String) As Global.System.Diagnostics.Process
            Return Global.System.Diagnostics.Process.Start("xdg-open", fileName)
        End Function
    End Class

End Namespace
