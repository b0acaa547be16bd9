Option Explicit On 

Public Class frmVokabeltrainer
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

#End Region

#Region " Deklarationen "

    ''' <summary>
    ''' Five answer slots, 0 to 4, shown in rdbAntwort_1 to rdbAntwort_5. An empty string marks a
    ''' free slot while Auswahl_Suchbegriff fills them.
    ''' </summary>
    Dim Antworten(4) As String
    ''' <summary>
    ''' True once this session has its own entry in Statistik, so later saves overwrite that entry
    ''' instead of appending another one.
    ''' </summary>
    Dim StatGesp As Boolean = False
    Dim Suchbegriff As String
    ''' <summary>
    ''' Indices of words already asked in this form's current round. Stays Nothing until the first
    ''' question.
    ''' </summary>
    Dim IndexAlt() As Integer
    Dim Index As Integer       'im Array.Index des Suchbegriffs
    Dim AnzRichtig As Integer
    Dim AnzFalsch As Integer

#End Region

    Private Sub frmVokabeltrainer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load
        'Aufgruf des Unterprogramms Sprache einstellen
        Sprache_Einstellen_Vokabeltrainer()
        'die Radiobuttons löschen
        Auswahl_Delete()
        'Suchbegriff und Antworten auswählen
        Auswahl_Suchbegriff()
        lblRichtigAnz.Text = CStr(AnzRichtig)
        lblFalschAnz.Text = CStr(AnzFalsch)
        Read_Statistik()
    End Sub

    ''' <summary>
    ''' Speichern_Statistik runs first, so the counts of this session are in Statistik before
    ''' Write_Statistik runs.
    ''' </summary>
    Private Sub frmVokabeltrainer_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MyBase.Closed
        Speichern_Statistik()
        Write_Statistik()
    End Sub

    Private Sub mnuBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles mnuBeenden.Click
        Close()
    End Sub

    Private Sub mnuStatistik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatistik.Click
        Dim frmStat As New frmStatistik
        Speichern_Statistik()       'aktuelle Trainingsdaten speichern
        frmStat.ShowDialog()
        If IsNothing(Statistik) = True Then         'die Statistik wurde gelöscht
            AnzRichtig = 0
            AnzFalsch = 0
            lblRichtigAnz.Text = CStr(AnzRichtig)
            lblFalschAnz.Text = CStr(AnzFalsch)
            ' With the flag reset, the next save appends a fresh entry instead of writing into one
            ' that no longer exists.
            StatGesp = False
        End If
    End Sub

#Region " RadioButtons Click "

    Private Sub rdbAntwort_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAntwort_1.Click
        Auswahl_Antwort(rdbAntwort_1)
    End Sub

    Private Sub rdbAntwort_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbAntwort_2.Click
        Auswahl_Antwort(rdbAntwort_2)
    End Sub

    Private Sub rdbAntwort_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbAntwort_3.Click
        Auswahl_Antwort(rdbAntwort_3)
    End Sub

    Private Sub rdbAntwort_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbAntwort_4.Click
        Auswahl_Antwort(rdbAntwort_4)
    End Sub

    Private Sub rdbAntwort_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles rdbAntwort_5.Click
        Auswahl_Antwort(rdbAntwort_5)
    End Sub

#End Region

#Region " Buttons"

    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cmdAbbrechen.Click
        Dim strAbfrage As String

        If Optionen.Sprache = "deutsch" Then
            strAbfrage = "Möchten Sie wirklich abbrechen?"
        Else
            strAbfrage = "Skulle du vilja  sluta träningen?"
        End If

        If MsgBox(strAbfrage, MsgBoxStyle.YesNo, "Wörterbuch Schwedisch-Deutsch 4.0") = MsgBoxResult.Yes Then
            Close()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim strAuswahl As String
        'wenn keine Auswahl (Radiobutton) getroffen wurde, wird das Unterprogramm
        '"Auswahl_Suchbegriff" übersprungen
        If rdbAntwort_1.Checked = False And rdbAntwort_2.Checked = False _
                And rdbAntwort_3.Checked = False And rdbAntwort_4.Checked = False _
                And rdbAntwort_5.Checked = False Then

            ' Without a selection the counters stay unchanged and the same question remains.
            Exit Sub
        End If

        'Text des eingekreisten Antwortfeldes zuweisen
        If rdbAntwort_1.Checked Then
            strAuswahl = rdbAntwort_1.Text
        ElseIf rdbAntwort_2.Checked Then
            strAuswahl = rdbAntwort_2.Text
        ElseIf rdbAntwort_3.Checked Then
            strAuswahl = rdbAntwort_3.Text
        ElseIf rdbAntwort_4.Checked Then
            strAuswahl = rdbAntwort_4.Text
        ElseIf rdbAntwort_5.Checked Then
            strAuswahl = rdbAntwort_5.Text
        End If

        ' The check compares the displayed text with column 2 of the current row. A candidate with
        ' the same text as the right one therefore also counts as right.
        If strAuswahl = ViewWB(Index)(2) Then
            AnzRichtig = AnzRichtig + 1
        Else
            AnzFalsch = AnzFalsch + 1
            If Optionen.Sprache = "deutsch" Then
                MsgBox("Leider falsch, die richtige Antwort ist '" & _
                    ViewWB(Index)(2) & "'.", , "Wörterbuch Schwedisch-Deutsch 4.0")
            Else
                MsgBox("Det är fel, det rätta svaret är " & ViewWB(Index)(2) & ".", _
                    , "Wörterbuch Schwedisch-Deutsch 4.0")
            End If
        End If
        lblRichtigAnz.Text = CStr(AnzRichtig)
        lblFalschAnz.Text = CStr(AnzFalsch)

        'neues "Suchwort" einsetzen
        Auswahl_Delete()        'Radiobuttons löschen
        Auswahl_Suchbegriff()   'Suchbegriffe auswählen
    End Sub

#End Region

    Private Sub Sprache_Einstellen_Vokabeltrainer()
        If Optionen.Sprache = "deutsch" Then
            Me.Text = "Vokabeltrainer"
            mnuDatei.Text = "Datei"
            mnuBeenden.Text = "Beenden"
            mnuExtras.Text = "Extras"
            mnuStatistik.Text = "Statistik"

            lblRichtig.Text = "Richtig:"
            lblFalsch.Text = "Falsch:"
            cmdAbbrechen.Text = "Abbrechen"
        Else
            Me.Text = "Vokabulärtrainare"
            mnuDatei.Text = "Arkiv"
            mnuBeenden.Text = "Avsluta"
            mnuExtras.Text = "Verktyg"
            mnuStatistik.Text = "Statistik"

            lblRichtig.Text = "Rätt:"
            lblFalsch.Text = "Fel:"
            cmdAbbrechen.Text = "Avbryt"
        End If
    End Sub

    Private Sub Auswahl_Delete()
        rdbAntwort_1.Checked = False
        rdbAntwort_1.BackColor = Me.BackColor
        rdbAntwort_1.Text = ""
        rdbAntwort_2.Checked = False
        rdbAntwort_2.BackColor = Me.BackColor
        rdbAntwort_2.Text = ""
        rdbAntwort_3.Checked = False
        rdbAntwort_3.BackColor = Me.BackColor
        rdbAntwort_3.Text = ""
        rdbAntwort_4.Checked = False
        rdbAntwort_4.BackColor = Me.BackColor
        rdbAntwort_4.Text = ""
        rdbAntwort_5.Checked = False
        rdbAntwort_5.BackColor = Me.BackColor
        rdbAntwort_5.Text = ""
    End Sub

    ''' <summary>
    ''' Only the clicked button keeps the PaleGreen highlight. The others are set back to the form
    ''' colour first.
    ''' </summary>
    Private Sub Auswahl_Antwort(ByRef rdbRadioButton As System.Windows.Forms.RadioButton)

        rdbAntwort_1.BackColor = Me.BackColor
        rdbAntwort_2.BackColor = Me.BackColor
        rdbAntwort_3.BackColor = Me.BackColor
        rdbAntwort_4.BackColor = Me.BackColor
        rdbAntwort_5.BackColor = Me.BackColor

        rdbRadioButton.Checked = True
        rdbRadioButton.BackColor = Color.PaleGreen
    End Sub

    ''' <summary>
    ''' Picks a word not yet asked and fills the five slots. The right translation goes to a random
    ''' slot, two random wrong ones go to random free slots, and two similar ones go to the first
    ''' free slots.
    ''' </summary>
    Private Sub Auswahl_Suchbegriff()

        Dim iCount As Integer           'Schleifenzähler
        Dim rndBegriff As Integer       'Zufallszahl für die Auswahl der Suchbegriffe
        Dim rndFalsch As Integer        'Zufallszahl für die falschen Begriffe
        Dim rndRichtig As Integer       'Zufallszahl für den richtigen Ergebnisbegriff
        Dim WordFound As Boolean = False        'wenn schon vorhanden, dann auf TRUE setzen
        Dim Gefunden As Boolean
        Dim Aehnlich As Boolean

        Gefunden = False
        Aehnlich = False
        'Zufallsgenerator berechnen

        For iCount = 0 To 4
            ' The answers of the previous question must not remain, since the loops below treat
            ' only empty strings as free.
            Antworten(iCount) = ""
        Next
        ' Once every word has been asked, a new round begins with all of them.
        If IsNothing(IndexAlt) = False AndAlso UBound(IndexAlt) + 1 >= WordCounter Then Erase IndexAlt
Schleife1:
        Randomize()           'Zufallszahl berechnen
        ' Int(WordCounter * Rnd() + 1) - 1 yields 0 to WordCounter - 1. With WordCounter = 100 and
        ' Rnd() = 0.999 it gives Int(100.9) - 1 = 99.
        Index = CInt(Int((WordCounter - 1 + 1) * Rnd() + 1)) - 1

        'neuen Begriff (Suchbegriff) ermitteln, bisher noch nicht benutzte Wörter,
        'wenn keine Übereinstimmungen, dann Verlassen der Schleife
        'erst wenn keine Übereinstimmung ist, Weiter mit IndexAlt
        If IsNothing(IndexAlt) = False Then
            ' A word is taken only if its index is not yet in IndexAlt. Otherwise a new index is
            ' drawn.
            For iCount = 0 To UBound(IndexAlt)
                If Index = IndexAlt(iCount) Then
                    WordFound = True
                    Exit For
                End If
            Next
            If WordFound = False Then
                ReDim Preserve IndexAlt(UBound(IndexAlt) + 1)
                'jedes schon vorhandenen Wort wird abgespeichert
                'bei jedem neuen Durchgang wird einem Array weiterer Speicherplatz zugewiesen
                IndexAlt(UBound(IndexAlt)) = Index
                GoTo Weiter
            Else
                ' WordFound must be reset here, or every later draw would be rejected as already
                ' used.
                WordFound = False
                GoTo Schleife1      'wenn Wort schon vorhanden, den Generator noch einmal durchsuchen
            End If
        Else
            ReDim IndexAlt(0)   'wenn kein Wort vorhanden, dann erstes Wort einsetzen 
            IndexAlt(0) = Index
        End If
Weiter:
        Suchbegriff = CStr(ViewWB(Index)(0))
        'die richtige Antwort und den dazugehörigen Index i ermitteln
        Randomize()
        ' Int(5 * Rnd()) gives a slot from 0 to 4.
        rndRichtig = CInt(Int((4 - 0 + 1) * Rnd() + 0))
        Antworten(rndRichtig) = CStr(ViewWB(Index)(2))

        'falsche Antworten berechnen (2 Worte)
        For iCount = 0 To 1
            'Index der Antwort herausfinden
            Do
                Randomize()
                ' Wrong candidates may be any word except the current one.
                rndBegriff = CInt(Int((WordCounter - 1 + 1) * Rnd() + 1)) - 1 'Wortpointerzufallszahl
            Loop While rndBegriff = Index       'richtiges Wort nicht ...
            'neuen Index vergeben einlesen bis noch nicht besetzter Index gefunden ist
            Do
                Randomize()
                ' Drawing repeats until an empty slot is hit. At most four slots are taken at this
                ' point, so one always remains.
                rndFalsch = CInt(Int((4 - 0 + 1) * Rnd() + 0))      'Feldzufallszahl
            Loop Until Antworten(rndFalsch) = ""        'Feld ist noch nicht besetzt
            Antworten(rndFalsch) = CStr(ViewWB(rndBegriff)(2))
        Next

        'Ähnliche Antworten berechnen (2 Worte)
        For iCount = 0 To 1
            ' The similar-word search starts again at row 0 for each of the two similar answers.
            rndBegriff = 0
Schleife3a:
            ' Reset on every retry, so an earlier match does not force another jump.
            Gefunden = False
            'nächstes ähnliches Wort ermittlen
            Suche_Aehnliches_Wort(Index, rndBegriff, Aehnlich)
            ' With no similar word left, a random word other than the current one is used instead.
            If Aehnlich = False Then        'Es ist kein weiteres ähnliches Wort vorhanden
                Do
                    Randomize()
                    rndBegriff = CInt(Int((WordCounter - 1 + 1) * Rnd() + 1)) - 1 'Wortpointerzufallszahl
                Loop While rndBegriff = Index       'richtiges Wort nicht ...
            Else
                'auf vorhandene Antworten prüfen
                'wenn schon benutzt, dann neues ähnliches Wort suchen
                For rndFalsch = 0 To 4
                    If Antworten(rndFalsch) = ViewWB(rndBegriff)(2) Then
                        ' When this similar word's translation is already among the answers, the
                        ' next row is tried.
                        rndBegriff = rndBegriff + 1
                        Gefunden = True
                        Exit For
                    End If
                Next
                If Gefunden = True Then GoTo Schleife3a
            End If
            'erste freie Stelle im array-Antworten suchen
            For rndFalsch = 0 To 4
                ' After the right answer and the two wrong ones, two slots are still empty, so
                ' each similar word finds one.
                If Antworten(rndFalsch) = "" Then
                    Antworten(rndFalsch) = CStr(ViewWB(rndBegriff)(2))
                    Exit For
                End If
            Next rndFalsch
        Next iCount

        lblSuchbegriff.Text = Suchbegriff
        rdbAntwort_1.Text = Antworten(0)
        rdbAntwort_2.Text = Antworten(1)
        rdbAntwort_3.Text = Antworten(2)
        rdbAntwort_4.Text = Antworten(3)
        rdbAntwort_5.Text = Antworten(4)
    End Sub

    ''' <summary>
    ''' Nothing is stored while both counts are 0. The first store appends one entry, and later
    ''' calls update that last entry.
    ''' </summary>
    Private Sub Speichern_Statistik()
        If StatGesp = False Then
            If AnzRichtig > 0 Or AnzFalsch > 0 Then
                If IsNothing(Statistik) = False Then
                    ' Preserve keeps the entries of earlier sessions while the array grows by one.
                    ReDim Preserve Statistik(UBound(Statistik) + 1)
                    Statistik(UBound(Statistik)).AnzRichtige = AnzRichtig
                    Statistik(UBound(Statistik)).AnzFalsche = AnzFalsch
                Else
                    ReDim Statistik(0)
                    Statistik(0).AnzRichtige = AnzRichtig
                    Statistik(0).AnzFalsche = AnzFalsch
                End If
                StatGesp = True         'Daten wurden gespeichert
            End If
        Else        'Trainingsdaten wurden gespeichert
            If IsNothing(Statistik) = False Then
                Statistik(UBound(Statistik)).AnzRichtige = AnzRichtig
                Statistik(UBound(Statistik)).AnzFalsche = AnzFalsch
            End If
        End If
    End Sub

End Class
