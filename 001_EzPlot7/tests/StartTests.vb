Public Class StartTests
    <Fact>
    Public Sub SplashPassesTheDatabaseCheckAndSetsTheDataFolder()
        FreshProgramFolder()
        File.WriteAllText(StartDir & "DataFolder.CFG", WorkDir & "MyData" & vbCrLf)
        setDataFolder()
        Assert.Equal(WorkDir & "MyData\", DataFolderDir)
    End Sub
End Class
