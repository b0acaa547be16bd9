Imports System.Drawing

''' <summary>
''' Exercises the vocabulary trainer opened from the main menu. It covers the trial's count of
''' starts, asking and scoring questions, a new round after all words, Suche_Aehnliches_Wort and
''' Bestimme_Wortart, and the statistics saved per direction and drawn as a chart. Trainer answers
''' the trial advert and then runs the test's action inside the modal trainer. Uebersetzung reads
''' the expected answers from ViewWB. Screen pixels are sampled to check that labels, the menu and
''' the trend line are actually drawn.
''' </summary>
Public Class VokabeltrainerTests
    Inherits ProgrammTest

    Private ReadOnly Haupt As frmHaupt = Starte()
    Private AnzeigeStarts As String
    Private StartsGezeichnet As Boolean

    ''' <summary>
    ''' Opens the trainer from the main menu: OK in its trial advert, which records the starts
    ''' left, then Aktion in the trainer. Tells whether the trainer opened.
    ''' </summary>
    Private Function Trainer(ByVal Aktion As Action(Of frmVokabeltrainer)) As Boolean
        ' Both answers are prepared before the click because each window opens modally: the
        ' advert's timer fires inside the advert's loop, and after its OK the trainer's timer
        ' fires inside the trainer's loop.
        Dim Werbung As Antwort = Antworte(Function(f) TypeOf f Is frmAdvertise_VokabelTrain,
                                          Sub(f)
                                              Dim w As frmAdvertise_VokabelTrain = DirectCast(f, frmAdvertise_VokabelTrain)
                                              AnzeigeStarts = w.lblAnzVokTr.Text
                                              ' Counts dark pixels of the label on screen, so the
                                              ' number of starts must be painted, not only set.
                                              StartsGezeichnet = Punkte(Bildschirm(w.lblAnzVokTr, w.lblAnzVokTr.ClientRectangle), AddressOf Schwarz) > 0
                                              w.cmdOK.PerformClick()
                                          End Sub)
        Dim Training As Antwort = Antworte(Function(f) TypeOf f Is frmVokabeltrainer, Sub(f) Aktion(DirectCast(f, frmVokabeltrainer)))
        Haupt.mnuVokabeltrainer.PerformClick()
        ' The advert must show. A false result from Training means the trainer didn't open.
        Assert.True(Beantwortet(Werbung))
        Return Beantwortet(Training)
    End Function

    Private Shared Function Antworten(ByVal v As frmVokabeltrainer) As RadioButton()
        Return New RadioButton() {v.rdbAntwort_1, v.rdbAntwort_2, v.rdbAntwort_3, v.rdbAntwort_4, v.rdbAntwort_5}
    End Function

    Private Shared Function Uebersetzung(ByVal Wort As String) As String
        ' Find works on the view's sort key over the first column, and the third column holds the
        ' translation offered as an answer.
        Return CStr(ViewWB(ViewWB.Find(Wort))(2))
    End Function

    <Fact>
    Sub Testversion_ZaehltDieStartsUndSperrtBeiNull()
        ' The first open shows 10 starts left and lowers the stored count to 9. With 0 left, the
        ' trainer doesn't open.
        Assert.True(Trainer(Sub(v) v.Close()))
        Assert.Equal("10", AnzeigeStarts)
        Assert.True(StartsGezeichnet)
        Assert.Equal(9, Optionen.AnzVokabelTr)

        Optionen.AnzVokabelTr = 0
        Assert.False(Trainer(Sub(v) v.Close()))
        Assert.Equal("0", AnzeigeStarts)
    End Sub

    <Fact>
    Sub Frage_ZaehltRichtigeUndFalscheAntwortenUndSpeichertBeimAbbrechen()
        Dim Meldung As String = Nothing
        Dim Richtig As String = Nothing
        Assert.True(Trainer(
            Sub(v)
                Dim Frage As String = v.lblSuchbegriff.Text
                Richtig = Uebersetzung(Frage)
                Assert.Contains(Richtig, Antworten(v).Select(Function(r) r.Text))
                Assert.DoesNotContain("", Antworten(v).Select(Function(r) r.Text))

                v.cmdOK.PerformClick()              ' nothing chosen
                ' OK with no answer picked neither moves on nor counts.
                Assert.Equal(Frage, v.lblSuchbegriff.Text)
                Assert.Equal("0", v.lblRichtigAnz.Text)

                Antworten(v).First(Function(r) r.Text = Richtig).PerformClick()
                v.cmdOK.PerformClick()
                Assert.Equal("1", v.lblRichtigAnz.Text)
                Assert.Equal("0", v.lblFalschAnz.Text)

                ' Richtig is taken anew for the second question, so the expected message names
                ' that question's translation.
                Richtig = Uebersetzung(v.lblSuchbegriff.Text)
                Antworten(v).First(Function(r) r.Text <> Richtig).PerformClick()
                Modal(AddressOf v.cmdOK.PerformClick, AddressOf IstMeldung,
                      Sub(m)
                          Meldung = Meldungstext(m)
                          Knopf(m, "OK").PerformClick()
                      End Sub)
                Assert.Equal("1", v.lblFalschAnz.Text)

                ' Cancelling asks for confirmation. Yes hides the trainer and writes one session
                ' of one right and one wrong answer.
                Modal(AddressOf v.cmdAbbrechen.PerformClick, AddressOf IstMeldung, Sub(m) Knopf(m, "Yes").PerformClick())
                Assert.False(v.Visible)
            End Sub))
        Assert.Equal("Leider falsch, die richtige Antwort ist '" & Richtig & "'.", Meldung)
        Assert.Equal(New String() {"$", "1", "1"}, File.ReadAllLines(Datei("Statistik_SeDe.txt")))
    End Sub

    <Fact>
    Sub Frage_NachAllenWoerternBeginntEineNeueRunde()
        Assert.True(Trainer(
            Sub(v)
                Dim Gefragt As New HashSet(Of String)
                ' The loop runs WordCounter + 1 times, so after every word has been asked once, a
                ' further question starts the next round: 56 distinct words and 57 correct
                ' answers.
                For i As Integer = 0 To WordCounter
                    Gefragt.Add(v.lblSuchbegriff.Text)
                    Dim Richtig As String = Uebersetzung(v.lblSuchbegriff.Text)
                    Antworten(v).First(Function(r) r.Text = Richtig).PerformClick()
                    v.cmdOK.PerformClick()
                Next
                Assert.Equal(WordCounter, Gefragt.Count)
                Assert.Equal(CStr(WordCounter + 1), v.lblRichtigAnz.Text)
                v.Close()
            End Sub))
    End Sub

    <Fact>
    Sub AehnlichesWort_KuerzererAnfangUndLetzterEintrag()
        ' "sto*" finds only stol itself and the adjective stor, so "st*" gives the noun stad.
        Dim Index As Integer = 0
        Dim Gefunden As Boolean
        Suche_Aehnliches_Wort(ViewWB.Find("stol; -en; -ar"), Index, Gefunden)
        Assert.True(Gefunden)
        Assert.Equal("stad; -en; städer", CStr(ViewWB(Index)(0)))

        Dim Letzter As Integer = ViewWB.Count - 1
        Index = Letzter
        ' Started at the last entry, the search is expected to find nothing.
        Suche_Aehnliches_Wort(Letzter, Index, Gefunden)
        Assert.False(Gefunden)
    End Sub

    <Fact>
    Sub Wortart_NachDenRegelnBeiderRichtungen()
        For Each Fall As String() In {New String() {"hund; -en; -ar", "Substantiv"}, New String() {"prat|a; -r", "Verb"},
                                      New String() {"läs|a; -er", "Verb"}, New String() {"stor", "Adjektiv"}, New String() {"och", "Sonstiges"}}
            ' Each pair gives an entry and the part of speech expected for it in the
            ' Swedish-German direction.
            Assert.Equal(Fall(1), Bestimme_Wortart(ViewWB.Find(Fall(0))))
        Next
        Haupt.rdbDeSchwe.Checked = True
        ' After switching, German entries are judged by the rules of the other direction.
        Assert.Equal("Substantiv", Bestimme_Wortart(ViewWB.Find("Hund, der; -e")))
        Assert.Equal("Adjektiv", Bestimme_Wortart(ViewWB.Find("groß")))
    End Sub

    <Fact>
    Sub Schliessen_SpeichertDieStatistikDerRichtung()
        Haupt.rdbDeSchwe.Checked = True
        Assert.True(Trainer(
            Sub(v)
                Dim Richtig As String = Uebersetzung(v.lblSuchbegriff.Text)
                Antworten(v).First(Function(r) r.Text = Richtig).PerformClick()
                v.cmdOK.PerformClick()
                v.mnuBeenden.PerformClick()
            End Sub))
        ' Statistics go to a file per direction, so only the German-Swedish file exists after
        ' quitting from the trainer.
        Assert.True(File.Exists(Datei("Statistik_DeSe.txt")))
        Assert.False(File.Exists(Datei("Statistik_SeDe.txt")))
        ' Cleared first so that the reloaded array holds only what the file contains: one session
        ' with one right answer.
        Erase Statistik
        Read_Statistik()
        Assert.Equal(1, Statistik.Length)
        Assert.Equal(1, Statistik(0).AnzRichtige)
        Assert.Equal(0, Statistik(0).AnzFalsche)
    End Sub

    ''' <summary>
    ''' Red pixels of the trend line on the screen near chart point (X, Y), in the 150 by 100 units
    ''' that frmStatistik draws in.
    ''' </summary>
    Private Shared Function Rot_Bei(ByVal Grafik As PictureBox, ByVal X As Single, ByVal Y As Single) As Integer
        ' Scales chart units to pixels; for example, a 300-pixel-wide box maps X 79 to pixel 158.
        ' A 7 by 7 square around that point is counted.
        Dim Mitte As New Point(CInt(X * Grafik.Width / 150), CInt(Y * Grafik.Height / 100))
        Return Punkte(Bildschirm(Grafik, New Rectangle(Mitte.X - 3, Mitte.Y - 3, 7, 7)), Function(c) c.R > 200 And c.G < 80 And c.B < 80)
    End Function

    <Fact>
    Sub Statistik_ZeigtDenVerlaufUndLoeschtAufJa()
        ' Two sessions: 3 right and 1 wrong (75 %), then 1 and 1 (50 %).
        File.WriteAllLines(Datei("Statistik_SeDe.txt"), New String() {"$", "3", "1", "$", "1", "1"})
        Dim RotVorher, RotNachher As Integer
        Assert.True(Trainer(
            Sub(v)
                ' The trainer's menu ("Datei") is on the screen, above its client area.
                Assert.True(Punkte(Bildschirm(v, New Rectangle(0, -SystemInformation.MenuHeight, 40, SystemInformation.MenuHeight)), AddressOf Schwarz) > 0)
                Modal(AddressOf v.mnuStatistik.PerformClick, Function(f) TypeOf f Is frmStatistik,
                      Sub(f)
                          Dim s As frmStatistik = DirectCast(f, frmStatistik)
                          ' The line runs from 75 % (y 45) at x 18 to 50 % (y 60) at x 140.
                          RotVorher = Rot_Bei(s.picGrafik, 79, 52.5)
                          ' Yes deletes the statistics: the redraw holds no line, and the module's
                          ' Statistik is left as Nothing.
                          Modal(AddressOf s.cmdLoeschen.PerformClick, AddressOf IstMeldung, Sub(m) Knopf(m, "Yes").PerformClick())
                          RotNachher = Rot_Bei(s.picGrafik, 79, 52.5)
                          s.cmdOK.PerformClick()
                      End Sub)
                ' No question was answered in this session.
                Assert.Equal("0", v.lblRichtigAnz.Text)
                v.Close()
            End Sub))
        Assert.True(RotVorher > 0)
        Assert.Equal(0, RotNachher)
        Assert.Null(Statistik)
    End Sub

End Class
