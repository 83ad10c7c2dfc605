' Stands in for GWUpdate.msi, the Windows Installer package of gw that GWUpdater downloads and
' starts from the program folder. It does what the package does there: puts gw.exe back in the
' folder it was started from. Having no newer gw.exe to give, it puts back the one GWUpdater set
' aside as gwreplaced.txt. Built as a .NET program so that Mono runs it, whatever its name.
Module GWUpdate
    Sub Main()
        Dim sDir As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location)
        IO.File.Copy(IO.Path.Combine(sDir, "gwreplaced.txt"), IO.Path.Combine(sDir, "gw.exe"), True)
    End Sub
End Module
