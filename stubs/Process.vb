' Stand-in for Process.Start(fileName), compiled in only off Windows (see src/leoActivator.vbproj).
' Mono 6.8's shell-execute never hands a file or link to the desktop's opener, so this starts
' xdg-open with it, waits for it to return, and returns that process.
Friend Class Process
    Public Shared Function Start(fileName As String) As Diagnostics.Process
        Dim opener = Diagnostics.Process.Start(New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
        opener.WaitForExit()
        Return opener
    End Function
End Class
