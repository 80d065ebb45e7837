' Stand-in for the web browser that Windows' shell opens an address in: the start screen's web
' button and the sections' help videos hand their address to Process.Start. Mono 6.8 runs that
' address itself as a program of that name in the current folder and never its opener (xdg-open),
' so the build links this program into the program's folder under each address it hands on. It
' takes the address from the name it was started by (Mono starts it as the current folder and that
' name), a scheme-less one (www.…) as http:// as Windows' shell does, and appends it to
' brskalnik.txt in the current folder.
Module Brskalnik

    Sub Main()
        Dim naslov = Environment.GetCommandLineArgs()(0).Substring(Environment.CurrentDirectory.Length).TrimStart("/"c)
        If Not naslov.Contains("://") Then naslov = "http://" & naslov
        IO.File.AppendAllText("brskalnik.txt", naslov & vbLf)
    End Sub

End Module
