Imports ICSharpCode.SharpZipLib.Zip

''' <summary>The rules the jobs rest on: the settings file, the update's unzip, the page helpers.</summary>
Public Class RuleTests

    <Fact>
    Public Sub TheSettingsFileReadsEmptyForWhatIsMissingAndWritesInPlace()
        Dim file As String = Path.Combine(Path.GetTempPath(), "rules.ini")
        ' File.Delete does nothing when the file is missing, so each run starts with no settings
        ' file and every read below meets a missing key.
        IO.File.Delete(file)
        Dim ini As New clsInI.IniReader(file)
        ' A missing file or key reads as an empty string, as False and as 0.
        Assert.Equal("", ini.ReadString("General", "chbAutoSave"))
        Assert.False(ini.ReadBoolean("General", "chbAutoSave"))
        Assert.Equal(0, ini.ReadInteger("General", "nAutoSaveInterval"))
        Assert.True(ini.Write("General", "chbAutoSave", True))
        Assert.True(ini.Write("Other", "chbAutoSave", "x=y"))
        ' Section and key are matched without regard to case: this write lands under [General] and
        ' a later read of nAutoSaveInterval finds it, while the key keeps the spelling it was
        ' first written with.
        Assert.True(ini.Write("general", "NAUTOSAVEINTERVAL", "45"))
        ' Rewriting a key changes its line in place, so chbAutoSave stays the first line under
        ' [General] and now reads False.
        Assert.True(ini.Write("General", "chbAutoSave", False))
        Assert.Equal({"[General]", "chbAutoSave=False", "NAUTOSAVEINTERVAL=45", "[Other]", "chbAutoSave=x=y"}, IO.File.ReadAllLines(file))
        Assert.Equal(45, ini.ReadInteger("General", "nAutoSaveInterval"))
        ' Only the first equals sign splits key from value, so x=y comes back whole.
        Assert.Equal("x=y", ini.ReadString("Other", "chbAutoSave"))
    End Sub

    <Fact>
    Public Sub TheUpdateUnzipWritesFoldersAndFilesAndSkipsEntriesOutsideTheTarget()
        Dim root As String = Path.Combine(Path.GetTempPath(), "unzipRules")
        If Directory.Exists(root) Then Directory.Delete(root, True)
        Dim target As String = Directory.CreateDirectory(Path.Combine(root, "out")).FullName
        Dim zip As String = Path.Combine(root, "update.zip")
        Using stream As New ZipOutputStream(IO.File.Create(zip))
            ' The second entry's name leads out of the target into root, where nothing may be
            ' written.
            For Each entry As String In {"scripts/a.bms", "../evil.txt"}
                stream.PutNextEntry(New ZipEntry(entry))
                Dim data As Byte() = Text.Encoding.ASCII.GetBytes(entry)
                stream.Write(data, 0, data.Length)
            Next
        End Using
        ' With True as the third argument, the zip file must be gone after extraction.
        ZipExtract.Extract(zip, target, True)
        Assert.Equal("scripts/a.bms", IO.File.ReadAllText(Path.Combine(target, "scripts", "a.bms")))
        Assert.False(IO.File.Exists(Path.Combine(root, "evil.txt")))
        Assert.False(IO.File.Exists(zip))
    End Sub

    <Fact>
    Public Sub ThePageHelpersGiveTooltipsTheirTextAndDropTheMarker()
        ' Each b element takes its own inner text as its title, the i element is left as it was,
        ' and Nothing gives an empty string.
        Assert.Equal("<b title=""x"">x</b><i>y</i>", SharedHelpers.ApplyTooltipsAndGetHtml("<b>x</b><i>y</i>", "b"))
        Assert.Equal("", SharedHelpers.ApplyTooltipsAndGetHtml(Nothing, "b"))
        ' The marker 20148 between the two parts is dropped, joining a and b.
        Assert.Equal("ab", SharedHelpers.JoinSplitParts("a20148b"))
    End Sub
End Class
