''' <summary>
''' Checks a first start in a folder without Optionen.txt: the trial advert is answered, the main
''' window shows, and the 56-entry Swedish-German dictionary is loaded.
''' </summary>
Public Class StartTests
    Inherits ProgrammTest

    <Fact>
    Sub Start_ZeigtWerbungUndDasWoerterbuch()
        Assert.False(File.Exists(Datei("Optionen.txt")))
        Dim Haupt As frmHaupt = Starte()

        Assert.True(Haupt.Visible)
        Assert.False(Optionen.VollVersion)
        Assert.Equal(56, WordCounter)
        Assert.Equal(WordCounter, ViewWB.Count)
        Assert.True(Haupt.rdbSchweDe.Checked)
        Assert.Equal("Schwedisch-Deutsch", Haupt.rdbSchweDe.Text)
        Haupt.Close()
    End Sub

End Class
