<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A fresh company database, copied from the template the way frmLogin makes one, and opened with BuildEntityConnection.</summary>
Module TestDb
    Private _n As Integer

    Function NewCompanyDb() As String
        _n += 1
        Dim name = String.Format("teszt_{0}_{1}.sdf", Process.GetCurrentProcess().Id, _n)
        Dim dir = My.Application.Info.DirectoryPath
        File.Copy(Path.Combine(dir, "DbSource.dat"), Path.Combine(dir, "adatbazisok", name), True)
        midabex.DbManager.BuildEntityConnection(name)
        Return name
    End Function
End Module
