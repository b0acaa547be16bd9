''' <summary>
''' Drives the main window through its controls as a user would: searching with and without
''' wildcards, the special-character buttons, the dictionary direction, the options and info
''' dialogs, and quitting. Each test gets a freshly started window in its own scratch folder.
''' Enter_Druecken and Alle_Treffer wrap the search box so that results are read from lblSprache_1
''' and lblSprache_2.
''' </summary>
Public Class HauptfensterTests
    Inherits ProgrammTest

    ''' <summary>
    ''' Runs after the ProgrammTest constructor, so the program starts in the new scratch folder
    ''' with reset counters.
    ''' </summary>
    Private ReadOnly Haupt As frmHaupt = Starte()

    ''' <summary>Enter in the search box, as a key press reaches it.</summary>
    Private Sub Enter_Druecken()
        ' Tippen sends the character to whichever control has the focus, so the search box is
        ' focused first.
        Haupt.txtSuche.Focus()
        Tippen(Haupt, Chr(13))
    End Sub

    ''' <summary>Presses Suchen until no more match is found; returns the source words shown.</summary>
    Private Function Alle_Treffer(ByVal Begriff As String) As String()
        Dim Treffer As New List(Of String)
        Haupt.txtSuche.Text = Begriff
        Haupt.cmdSuche.PerformClick()
        ' Each click shows the next hit until "kein Ergebnis" appears; the bound of 60, above the
        ' 56 entries, ends the loop if that text never comes.
        Do Until Haupt.lblSprache_1.Text = "kein Ergebnis" Or Treffer.Count > 60
            Treffer.Add(Haupt.lblSprache_1.Text)
            Haupt.cmdSuche.PerformClick()
        Loop
        Treffer.Sort()
        Return Treffer.ToArray()
    End Function

    <Fact>
    Sub Suche_ZeigtTrefferUndGehtMitWeiterVoran()
        Haupt.txtSuche.Text = "hund"
        Haupt.cmdSuche.PerformClick()
        Assert.Equal("hund; -en; -ar", Haupt.lblSprache_1.Text)
        Assert.Equal("Hund, der; -e", Haupt.lblSprache_2.Text)

        Haupt.txtSuche.Text = "hus*"
        Haupt.cmdSuche.PerformClick()
        Dim Erster As String = Haupt.lblSprache_1.Text
        Assert.Equal("Weiter", Haupt.cmdSuche.Text)
        Enter_Druecken()
        ' Enter acts as a further click. The two hits may come in either order, so both are sorted
        ' before comparing.
        Assert.Equal(New String() {"hus; -et; =", "husdjur; -et; ="}, New String() {Erster, Haupt.lblSprache_1.Text}.OrderBy(Function(s) s).ToArray())
        Enter_Druecken()
        Assert.Equal("kein Ergebnis", Haupt.lblSprache_2.Text)
        ' After "kein Ergebnis" on the third press, the next click starts again from the first
        ' hit.
        Haupt.cmdSuche.PerformClick()
        Assert.Equal(Erster, Haupt.lblSprache_1.Text)
    End Sub

    <Fact>
    Sub Suche_Platzhalter_AmAnfangAmEndeUndBeidseits()
        Assert.Equal(New String() {"hus; -et; =", "husdjur; -et; ="}, Alle_Treffer("hus*"))
        ' "glad" is expected even though its shown word doesn't end in "tt", so the pattern is
        ' matched against more than the text shown on lblSprache_1.
        Assert.Equal(New String() {"glad", "katt; -en; -er"}, Alle_Treffer("*tt"))
        Assert.Equal(New String() {"lust; -en", "lustig"}, Alle_Treffer("*ust*"))
    End Sub

    <Fact>
    Sub Suche_LeereEingabenUndNurSterneWerdenNichtGesucht()
        For Each Begriff As String In New String() {"", "*", "**"}
            Haupt.txtSuche.Text = Begriff
            Haupt.cmdSuche.PerformClick()
            Assert.Equal("kein Ergebnis", Haupt.lblSprache_1.Text)
        Next
    End Sub

    <Fact>
    Sub Suche_AufSchwedisch()
        ' The language is set on Optionen directly, and the labels follow it at the next search,
        ' as "Vidare" and "Inget resultat" show.
        Optionen.Sprache = "schwedisch"
        Haupt.txtSuche.Text = "sk*"
        Haupt.cmdSuche.PerformClick()
        Assert.Equal("Vidare", Haupt.cmdSuche.Text)
        Haupt.txtSuche.Text = "xyz"
        Haupt.cmdSuche.PerformClick()
        Assert.Equal("Inget resultat", Haupt.lblSprache_2.Text)
    End Sub

    <Fact>
    Sub Sonderzeichen_KommenAnDieCursorstelle()
        Haupt.txtSuche.Text = "Mdchen"
        ' The cursor sits between "M" and "dchen", so "ä" goes in there and the cursor moves on to
        ' position 2.
        Haupt.txtSuche.SelectionStart = 1
        Haupt.cmdAE.PerformClick()
        Assert.Equal("Mädchen", Haupt.txtSuche.Text)
        Assert.Equal(2, Haupt.txtSuche.SelectionStart)

        Haupt.txtSuche.Text = ""
        For Each b As Button In New Button() {Haupt.cmdAO, Haupt.cmdAE, Haupt.cmdOE, Haupt.cmdUE, Haupt.cmdSZ}
            b.PerformClick()
        Next
        Assert.Equal("åäöüß", Haupt.txtSuche.Text)
    End Sub

    <Fact>
    Sub Richtung_DeutschSchwedischLiestDasAndereWoerterbuch()
        Haupt.rdbDeSchwe.Checked = True
        Assert.Equal("De_Se", Optionen.Woerterb)
        Assert.Equal(57, WordCounter)
        Assert.Equal("Deutsch", ViewWB.Table.Columns(0).ColumnName)
        Haupt.txtSuche.Text = "Häuser"
        Haupt.cmdSuche.PerformClick()
        ' "Häuser" is not the head word of the entry "Haus, das; Häuser", so the search finds an
        ' entry by a form that isn't its head word.
        Assert.Equal("Haus, das; Häuser", Haupt.lblSprache_1.Text)
        Assert.Equal("hus; -et; =", Haupt.lblSprache_2.Text)
    End Sub

    <Fact>
    Sub Optionen_WerdenUebernommenUndBeimSchliessenGespeichert()
        Modal(AddressOf Haupt.mnuOptionen.PerformClick, Function(f) TypeOf f Is frmOptionen,
              Sub(f)
                  Dim o As frmOptionen = DirectCast(f, frmOptionen)
                  o.chkSonderz.Checked = False
                  o.rdbSchwed.Checked = True
                  o.cmdOK.PerformClick()
              End Sub)
        ' OK applies the choices at once: the five special-character buttons are hidden, the
        ' window shrinks to 264 pixels, and menus and captions turn Swedish.
        Assert.False(Haupt.cmdAO.Visible Or Haupt.cmdAE.Visible Or Haupt.cmdOE.Visible Or Haupt.cmdUE.Visible Or Haupt.cmdSZ.Visible)
        Assert.Equal(264, Haupt.Height)
        Assert.Equal("Arkiv", Haupt.mnuDatei.Text)
        Assert.Equal("Sök", Haupt.cmdSuche.Text)
        Assert.Equal("Svenska-Tyska", Haupt.rdbSchweDe.Text)

        ' Closed without OK: the old values stay.
        Modal(AddressOf Haupt.mnuOptionen.PerformClick, Function(f) TypeOf f Is frmOptionen,
              Sub(f)
                  Dim o As frmOptionen = DirectCast(f, frmOptionen)
                  Assert.Equal("Alternativ", o.Text)
                  o.chkSonderz.Checked = True
                  o.rdbDeutsch.Checked = True
                  o.Close()
              End Sub)
        Assert.False(Optionen.AnzeigeSonderz)
        Assert.Equal("schwedisch", Optionen.Sprache)

        ' Closing the main window writes Optionen.txt, and a fresh Options read from that file
        ' must show the same values, including the Se_De direction.
        Haupt.Close()
        Optionen = New Options()
        Read_Options()
        Assert.False(Optionen.AnzeigeSonderz)
        Assert.Equal("schwedisch", Optionen.Sprache)
        Assert.Equal("Se_De", Optionen.Woerterb)
        Assert.Equal(10, Optionen.AnzVokabelTr)
        Assert.False(Optionen.VollVersion)

        ' Without the file, reading falls back to the defaults: special characters shown and
        ' German as the language.
        File.Delete(Datei("Optionen.txt"))
        Read_Options()
        Assert.True(Optionen.AnzeigeSonderz)
        Assert.Equal("deutsch", Optionen.Sprache)
    End Sub

    <Fact>
    Sub Info_OeffnetUndSchliesstMitOK()
        Modal(AddressOf Haupt.mnuInfo.PerformClick, Function(f) TypeOf f Is frmInfo, Sub(f) DirectCast(f, frmInfo).cmdOK.PerformClick())
        Assert.Empty(Application.OpenForms.OfType(Of frmInfo)())
    End Sub

    <Fact>
    Sub Beenden_SchliesstUndSpeichertDieOptionen()
        Haupt.rdbDeSchwe.Checked = True
        Haupt.mnuBeenden.PerformClick()
        Assert.True(Haupt.IsDisposed)
        ' Beenden disposes the window and writes the five option lines, here with the De_Se
        ' direction just chosen.
        Assert.Equal(New String() {"True", "False", "De_Se", "deutsch", "10"}, File.ReadAllLines(Datei("Optionen.txt")))
    End Sub

End Class
