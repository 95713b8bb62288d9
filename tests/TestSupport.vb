<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What every test starts from: a fresh Dati.mdb, made from src/Dati.sql, in a folder of its own that becomes the working directory, with the connection string that Form_Menu sets.</summary>
Public Module TestSupport

    Public ReadOnly SourceDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src"))

    Public Function FreshFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "welneren-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Using p = Process.Start(New ProcessStartInfo("sh", "-c ""sqlite3 Dati.mdb < '" & Path.Combine(SourceDir, "Dati.sql") & "'""") With {.WorkingDirectory = folder, .UseShellExecute = False})
            p.WaitForExit()
        End Using
        Directory.SetCurrentDirectory(folder)
        WelneRen.My.MySettings.Default("DatiConnectionString") = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "\Dati.mdb;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        Return folder
    End Function

End Module
