Public Class StartTests

    <Fact>
    Sub RememberedDatabase_OpensAtStart_WithItsPathInTheStatusBar()
        Dim path As String = Fresh()
        Assert.Equal("   " & path, Forms.Main.SB1.Items(0).Text)
        Assert.True(pbStartupComplete)
    End Sub

    <Fact>
    Sub NoDatabase_AtStart_Create_WritesAFileThatIsLoaded()
        Fresh()
        Dim path As String = TempFile("created.amd")
        RegSettings.SetValue("DBfile", "")
        DB = Nothing
        Answer(Button("Create"), ChooseFile(path))
        Run(Forms.Main, "Main_Load", EventArgs.Empty)
        AssertAllAnswered()
        Assert.Contains("Database Options", Seen)
        Assert.True(VerifyDatabase(path))
        Assert.Equal(path, RegSettings.GetValue("DBfile"))
        Assert.Equal("   " & path, Forms.Main.SB1.Items(0).Text)
    End Sub

    <Fact>
    Sub VerifyDatabase_RefusesFilesThatAreNotDatabases()
        Dim junk As String = TempFile("junk.amd")
        IO.File.WriteAllText(junk, "not a database")
        Assert.False(VerifyDatabase(junk))
        ' A DataSet file written by another program has no Auto Monitor header.
        Dim other As New DataSet
        other.Tables.Add("Header").Columns.Add("Value")
        other.Tables("Header").Rows.Add("Other Program")
        Dim foreign As String = TempFile("foreign.amd")
        other.WriteXml(foreign, XmlWriteMode.WriteSchema)
        Assert.False(VerifyDatabase(foreign))
    End Sub

End Class
