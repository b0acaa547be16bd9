''' <summary>
''' Tests the dictionary window frmVerwalten, which Verwalten opens modally from the main menu. It
''' covers a read-only view in the trial, editing once MasterVersion is set, adding and removing
''' entries saved on OK, and the inversion dialog, which writes one file per step. Eintraege reads
''' such a saved file back in records of four lines, so the tests can count and look up entries.
''' </summary>
Public Class WoerterbuchTests
    Inherits ProgrammTest

    Private ReadOnly Haupt As frmHaupt = Starte()

    ''' <summary>Opens the dictionary window from the main menu and runs Aktion in it.</summary>
    Private Sub Verwalten(ByVal Aktion As Action(Of frmVerwalten))
        Modal(AddressOf Haupt.mnuHinzuf.PerformClick, Function(f) TypeOf f Is frmVerwalten, Sub(f) Aktion(DirectCast(f, frmVerwalten)))
    End Sub

    ''' <summary>The records of a dictionary file under Source\: "$", then three lines each.</summary>
    Private Function Eintraege(ByVal Name As String) As List(Of String())
        Dim Zeilen As String() = File.ReadAllLines(Datei(Name))
        Dim Liste As New List(Of String())
        ' Steps by four from each "$" line. With 10 lines, i takes 0 and 4, and the two lines left
        ' over are ignored.
        For i As Integer = 0 To Zeilen.Length - 4 Step 4
            Assert.Equal("$", Zeilen(i))
            Liste.Add(New String() {Zeilen(i + 1), Zeilen(i + 2), Zeilen(i + 3)})
        Next
        Return Liste
    End Function

    <Fact>
    Sub Anzeigen_ZeigtDieEintraegeNurZumLesen()
        Verwalten(Sub(v)
                      Assert.Same(ViewWB, v.grdTabelle.DataSource)
                      ' The trial shows the 56 Swedish-German entries.
                      Assert.Equal("56)", v.lblAnzEintr.Text)
                      ' Selecting row 3 fills the three boxes with that row's columns. Without
                      ' MasterVersion they stay read-only.
                      v.grdTabelle.CurrentCell = New DataGridCell(3, 1)
                      Assert.Equal(CStr(ViewWB(3)(0)), v.txtSprache_1.Text)
                      Assert.Equal(CStr(ViewWB(3)(1)), v.txtStichw_1.Text)
                      Assert.Equal(CStr(ViewWB(3)(2)), v.txtSprache_2.Text)
                      Assert.True(v.txtSprache_1.ReadOnly And v.txtStichw_1.ReadOnly And v.txtSprache_2.ReadOnly)
                      Assert.False(v.cmdEntfernen.Visible Or v.cmdHinzufg.Visible Or v.cmdInvert.Visible)
                      v.Close()
                  End Sub)
    End Sub

    <Fact>
    Sub Bearbeiten_TippenWaehltDieZeileUndEingabenWerdenBereinigt()
        ' Enables editing for this test; ProgrammTest.Dispose sets it back to False.
        MasterVersion = True
        Verwalten(Sub(v)
                      ' Typed into the focused box: "s" moves the grid to another row, and the box
                      ' keeps the focus, so "kr" extends the prefix.
                      v.txtSprache_1.Focus()
                      Tippen(v, "s")
                      ' Typing into the box searches the first column by prefix and moves the
                      ' grid, while the focus stays in the box.
                      Assert.NotEqual(0, v.grdTabelle.CurrentRowIndex)
                      Assert.Same(v.txtSprache_1, Fokus(v))
                      Tippen(v, "kr")
                      ' The first row starting with "skr" is where the grid must stand.
                      Dim Zeile As Integer = Enumerable.Range(0, ViewWB.Count).First(Function(i) CStr(ViewWB(i)(0)).StartsWith("skr"))
                      Assert.Equal(Zeile, v.grdTabelle.CurrentRowIndex)
                      Assert.Equal("skr", v.txtSprache_1.Text)
                      Assert.Equal(CStr(ViewWB(Zeile)(1)), v.txtStichw_1.Text)
                      Assert.Equal(CStr(ViewWB(Zeile)(2)), v.txtSprache_2.Text)

                      v.txtStichw_1.Text = "a$b" & Chr(10) & "c"
                      ' "$" and the line feed are stripped, since a saved record is a "$" line
                      ' followed by one line per field.
                      Assert.Equal("abc", v.txtStichw_1.Text)

                      v.txtSprache_2.Text = "Hs"
                      v.txtSprache_2.Focus()
                      v.txtSprache_2.SelectionStart = 1
                      v.cmdAO.PerformClick()
                      ' The special character goes in at the cursor of the focused box, as in the
                      ' main window.
                      Assert.Equal("Hås", v.txtSprache_2.Text)
                      v.Close()
                  End Sub)
    End Sub

    <Fact>
    Sub Bearbeiten_HinzufuegenEntfernenUndMitOKSpeichern()
        MasterVersion = True
        Verwalten(Sub(v)
                      v.txtSprache_1.Text = "tåg; -et; ="
                      v.txtStichw_1.Text = "tåg, tåget"
                      v.txtSprache_2.Text = ""
                      v.cmdHinzufg.PerformClick()
                      ' With the translation empty, the entry is not added.
                      Assert.Equal(56, WordCounter)
                      v.txtSprache_2.Text = "Zug, der; Züge"
                      v.cmdHinzufg.PerformClick()
                      Assert.Equal("57)", v.lblAnzEintr.Text)
                      Assert.True(ViewWB.Find("tåg; -et; =") >= 0)

                      v.grdTabelle.CurrentCell = New DataGridCell(ViewWB.Find("hej"), 0)
                      v.cmdEntfernen.PerformClick()
                      ' Removing the selected "hej" row brings the count back to 56.
                      Assert.Equal("56)", v.lblAnzEintr.Text)
                      Assert.Equal(-1, ViewWB.Find("hej"))
                      v.cmdOK.PerformClick()
                  End Sub)
        ' Reset as the ProgrammTest constructor does, so the reloaded count comes only from the
        ' saved file: 56 + 1 - 1.
        WordCounter = 0
        Read_WB("Se_De")
        Assert.Equal(56, WordCounter)
        Assert.Equal("Zug, der; Züge", CStr(ViewWB(ViewWB.Find("tåg; -et; ="))(2)))
        Assert.Equal(-1, ViewWB.Find("hej"))
    End Sub

    <Fact>
    Sub Invertieren_SchreibtDieDateienJedesSchrittes()
        MasterVersion = True
        ' The removal list starts with Brot, and the dialog adds to it rather than replacing it.
        File.WriteAllLines(Datei("WB_EntfDeSe.wb"), New String() {"$", "Brot, das; -e", "Brot, Brote", "bröd; -et; ="})
        ' A third "sprechen" right after prat|a and tal|a.
        Dim Snacka As DataRow = WB.NewRow()
        Snacka.ItemArray = New Object() {"snack|a; -r", "snacka, snackar, snackade", "sprechen"}
        ' Inserted into WB directly, before the dictionary window opens.
        WB.Rows.InsertAt(Snacka, 26)
        Dim Entfernt As String = Nothing
        Verwalten(Sub(v)
                      Modal(AddressOf v.cmdInvert.PerformClick, Function(f) TypeOf f Is frmInvert,
                            Sub(f)
                                Dim Dialog As frmInvert = DirectCast(f, frmInvert)
                                Dialog.cmdInvert.PerformClick()
                                Dialog.cmdSync.PerformClick()
                                Dialog.cmdSyncEntf.PerformClick()
                                ' The row to remove is read from the sorted grid, so removal must
                                ' follow the order shown.
                                Dialog.ViewTables.Sort = "Deutsch DESC"     ' as a click on the header sorts it
                                Entfernt = CStr(Dialog.grdInvert(Dialog.grdInvert.CurrentCell.RowNumber, 0))
                                Dialog.cmdEntfernen.PerformClick()
                                Dialog.cmdSpeichern.PerformClick()
                                Dialog.Close()
                            End Sub)
                      v.Close()
                  End Sub)

        ' 57 Swedish entries give 54 German words: "sprechen" stands three times, "schön" twice.
        ' The first of them keeps the word.
        Dim Inv As List(Of String()) = Eintraege("WB_Inv_De_Se.wb")
        Assert.Equal(54, Inv.Count)
        Assert.Equal(54, Inv.Select(Function(e) e(0)).Distinct().Count())
        Assert.Equal("prat|a; -r", Inv.First(Function(e) e(0) = "sprechen")(2))
        ' An inverted record carries the German word in its first two fields and the Swedish entry
        ' as its translation.
        Assert.Equal(New String() {"Hund, der; -e", "Hund, der; -e", "hund; -en; -ar"}, Inv.First(Function(e) e(0) = "Hund, der; -e"))

        ' The German-Swedish dictionary wins and brings its three German-only words.
        Dim Sync As List(Of String()) = Eintraege("WB_Sync_Inv_De_Se.wb")
        ' 57 is the 54 inverted words plus 3 German-only ones.
        Assert.Equal(57, Sync.Count)
        Assert.Equal("Hund, Hunde", Sync.First(Function(e) e(0) = "Hund, der; -e")(1))

        Dim Entf As List(Of String()) = Eintraege("WB_Entf_Sync_Inv_De_Se.wb")
        ' One fewer: Brot, named in the removal list, is dropped.
        Assert.Equal(56, Entf.Count)
        Assert.DoesNotContain("Brot, das; -e", Entf.Select(Function(e) e(0)))

        Assert.Equal(New String() {"Brot, das; -e", Entfernt}, Eintraege("WB_EntfDeSe.wb").Select(Function(e) e(0)).ToArray())
        Dim Neu As List(Of String()) = Eintraege("WB_New_De_Se.wb")
        ' The new dictionary is the 56 synced entries less the one removed in the dialog.
        Assert.Equal(55, Neu.Count)
        Assert.DoesNotContain(Entfernt, Neu.Select(Function(e) e(0)))
    End Sub

End Class
