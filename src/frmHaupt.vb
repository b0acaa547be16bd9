' Main window of a Swedish-German dictionary. On load it reads the saved options, loads the word
' list for the chosen direction, lays out the window and, unless the full version is set, shows an
' advertising dialog; the options are written back when the window closes. Searches go through
' Suche_Begriff, starting at the shared SuchIndex, and repeated clicks step on through further
' matches. Buttons insert Swedish and German special letters at the text cursor. The radio buttons
' switch the dictionary direction and reload it, and the menus open the other dialogs or help
' pages.
Option Strict On
Option Explicit On 
Public Class frmHaupt
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
		InitializeComponent()

	End Sub

	<STAThread()> _
	Public Shared Sub Main()
		' Application.Run does not return until this form closes, so the whole program lives
		' inside this call.
		Application.Run(New frmHaupt())
	End Sub

#Region " Eventhandler "

    Private Sub frmHaupt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Adv As New frmAdvertise
        ' The order matters: Read_WB takes its file choice from Optionen.Woerterb, and
        ' Fenster_Einstellen reads the language and special-letter settings, so the options must
        ' be read first.
        Read_Options()
        Call Read_WB(Optionen.Woerterb)                   ' Wörterbuch einlesen                            
        Call Fenster_Einstellen()
        If Not Optionen.VollVersion Then Adv.ShowDialog()       ' Bei Vollversion keine Werbung
    End Sub

    Private Sub frmHaupt_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Saving on close also keeps a reduced AnzVokabelTr count, so the trainer limit carries
        ' over to the next start.
        Call Write_Options()
    End Sub

    Private Sub mnuBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeenden.Click
        Me.Close()  ' Beenden
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        Dim frmI As New frmInfo
        frmI.ShowDialog()
    End Sub

    Private Sub mnuOptionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionen.Click
        Dim frmO As New frmOptionen
        frmO.ShowDialog()
        ' The options dialog may have changed the language or the special-letter setting, so
        ' captions and layout are applied again.
        Fenster_Einstellen()
    End Sub

    Private Sub mnuHinzuf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHinzuf.Click
        Dim frmV As New frmVerwalten
        frmV.ShowDialog()
    End Sub

    Private Sub mnuVokabeltrainer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVokabeltrainer.Click
        Dim frmVok As New frmVokabeltrainer
        Dim frmB As New frmAdvertise_VokabelTrain
        ' Outside the full version the advert is shown on every call, and each opening of the
        ' trainer uses up one unit of AnzVokabelTr. With a count of 2 the trainer opens twice;
        ' after that, only the advert appears.
        If Not Optionen.VollVersion Then     ' Werbung anzeigen
            frmB.ShowDialog()
            If Optionen.AnzVokabelTr > 0 Then
                Optionen.AnzVokabelTr -= 1
            Else
                Exit Sub
            End If
        End If
        frmVok.ShowDialog()
    End Sub

    Private Sub mnuVollvers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVollvers.Click
        System.Diagnostics.Process.Start("Source\Hilfe\kaufen.htm")
    End Sub

    Private Sub mnuReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReg.Click
        System.Diagnostics.Process.Start("http://www.woerterbuch-shop.example/php/registr_wb_40.html")   ' Website aufrufen
    End Sub

    Private Sub mnuHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfe.Click
        System.Diagnostics.Process.Start("Source\Hilfe\index.htm")
    End Sub

    Private Sub cmdAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAO.Click
        Symbol_Einfuegen("å")
    End Sub

    Private Sub cmdAE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAE.Click
        Symbol_Einfuegen("ä")
    End Sub

    Private Sub cmdOE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOE.Click
        Symbol_Einfuegen("ö")
    End Sub

    Private Sub cmdUE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUE.Click
        Symbol_Einfuegen("ü")
    End Sub

    Private Sub cmdSZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSZ.Click
        Symbol_Einfuegen("ß")
    End Sub

    Private Sub cmdSuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuche.Click
        Dim Gefunden As Boolean = False

        ' Empty input, "*" and "**" never reach Suche_Begriff. Gefunden stays False, so they take
        ' the no-result branch and reset the search.
        If (txtSuche.Text <> "") And (txtSuche.Text <> "*") And (txtSuche.Text <> "**") Then Suche_Begriff(txtSuche.Text, SuchIndex, Gefunden)

        If Gefunden Then
            ' The match is shown as columns 0 and 2 of the found row in ViewWB.
            lblSprache_1.Text = CStr(ViewWB(SuchIndex)(0))
            lblSprache_2.Text = CStr(ViewWB(SuchIndex)(2))
            If Optionen.Sprache = "schwedisch" Then
                cmdSuche.Text = "Vidare"
            Else
                cmdSuche.Text = "Weiter"
            End If
            ' The next click continues one row past the current match. For example, a hit at row 5
            ' makes the next search start at 6, and the button reads "Weiter" or "Vidare".
            SuchIndex += 1
        Else
            If Optionen.Sprache = "schwedisch" Then
                cmdSuche.Text = "Sök"
                lblSprache_1.Text = "Inget resultat"
                lblSprache_2.Text = "Inget resultat"
            Else
                cmdSuche.Text = "Suche"
                lblSprache_1.Text = "kein Ergebnis"
                lblSprache_2.Text = "kein Ergebnis"
            End If
            ' After a miss the search starts from the first row again.
            SuchIndex = 0
        End If

        txtSuche.Focus()
        ' The whole search text is selected, so the next keystroke replaces it.
        txtSuche.SelectionStart = 0
        txtSuche.SelectionLength = Len(txtSuche.Text)
    End Sub

    Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.Click
        System.Diagnostics.Process.Start("http://www.woerterbuch-shop.example")
    End Sub

    Private Sub txtSuche_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSuche.KeyPress
        ' Pressing Enter (character 13) in the box runs the same search as the button.
        If e.KeyChar = Chr(13) Then
            cmdSuche_Click(sender, e)
        End If
    End Sub

    Private Sub txtSuche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSuche.TextChanged
        ' Any edit makes the next search start from the beginning instead of continuing.
        SuchIndex = 0
        If Optionen.Sprache = "schwedisch" Then
            cmdSuche.Text = "Sök"
        Else
            cmdSuche.Text = "Suchen"
        End If
    End Sub

    Private Sub rdbSchweDe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSchweDe.CheckedChanged
        ' CheckedChanged fires on this button both when it is checked and when it is unchecked.
        ' Either selection therefore passes through here, and Woerterb follows the current state.
        ' Setting Checked in Fenster_Einstellen can also raise this handler and reload the list.
        If rdbSchweDe.Checked Then Optionen.Woerterb = "Se_De" Else Optionen.Woerterb = "De_Se"
        ' WordCounter is cleared before Read_WB reloads the list.
        WordCounter = 0
        Call Read_WB(Optionen.Woerterb)
    End Sub

    Private Sub picLogo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.MouseHover
        picLogo.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

#End Region

#Region " eigene Funktionen "

    ''' <summary>
    ''' Applies the captions and the dictionary choice, then shows or hides the letter buttons.
    ''' Showing them moves the separator and the result labels 32 pixels lower and makes the form 32
    ''' pixels taller (296 instead of 264).
    ''' </summary>
    Public Sub Fenster_Einstellen()    ' Fensterinhalt laden

        Call Sprache_Einstellen_Haupt()

        ' Worterbuchauswahl einstellen
        If Optionen.Woerterb = "Se_De" Then
            rdbSchweDe.Checked = True
        Else
            rdbDeSchwe.Checked = True
        End If

        If Optionen.AnzeigeSonderz Then
            cmdAO.Visible = True
            cmdAE.Visible = True
            cmdOE.Visible = True
            cmdUE.Visible = True
            cmdSZ.Visible = True
            lblTrenn.Top = 152
            lblSprache_1.Top = 160
            lblSprache_2.Top = 160
            Me.Height = 296
        Else
            cmdAO.Visible = False
            cmdAE.Visible = False
            cmdOE.Visible = False
            cmdUE.Visible = False
            cmdSZ.Visible = False
            lblTrenn.Top = 120
            lblSprache_1.Top = 128
            lblSprache_2.Top = 128
            Me.Height = 264
        End If
    End Sub

    Public Sub Symbol_Einfuegen(ByVal Symbol As String)    ' Symbol in Textbox einfügen
        Dim StringBeginn As String
        Dim StringEnde As String

        ' The text is split at the caret, and the symbol goes between the two parts. Any selected
        ' text is kept rather than replaced. For example, "Kse" with the caret at 1 becomes
        ' "Käse".
        StringBeginn = txtSuche.Text.Substring(0, txtSuche.SelectionStart)        ' linker Teil
        StringBeginn &= Symbol    ' Buchstabe anfügen
        StringEnde = txtSuche.Text.Substring(txtSuche.SelectionStart, Len(txtSuche.Text) - txtSuche.SelectionStart) ' rechter Teil
        txtSuche.Text = StringBeginn & StringEnde

        ' Textcursor wieder nach vorne setzen
        txtSuche.Focus()
        ' The caret is placed right after the inserted symbol, so several letters can be added in
        ' a row.
        txtSuche.SelectionStart = Len(StringBeginn)
        txtSuche.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Only the value "schwedisch" gives Swedish captions; any other value of Optionen.Sprache
    ''' falls back to German.
    ''' </summary>
    Public Sub Sprache_Einstellen_Haupt()

        If Optionen.Sprache = "schwedisch" Then
            mnuDatei.Text = "Arkiv"
            mnuBeenden.Text = "Avsluta"
            mnuExtras.Text = "Verktyg"
            mnuOptionen.Text = "Alternativ..."
            ' The caption of mnuHinzuf depends on MasterVersion: adding and removing words with it
            ' set, showing the dictionary without it.
            If MasterVersion Then
                mnuHinzuf.Text = "Tillägga / radera ord..."
            Else
                mnuHinzuf.Text = "Visa Ordboken..."
            End If
            mnuVokabeltrainer.Text = "Vokabulärtrainare"
            mnuVollvers.Text = "Köp fullversion (3,49 €)"
            mnuReg.Text = "Registrera (via Internet)"
            mnuInfo.Text = "Info..."
            mnuHilfe.Text = "Hjälp"
            cmdSuche.Text = "Sök"
            grpAuswahl.Text = "Urval"
            rdbSchweDe.Text = "Svenska-Tyska"
            rdbDeSchwe.Text = "Tyska-Svenska"
        Else
            mnuDatei.Text = "Datei"
            mnuBeenden.Text = "Beenden"
            mnuExtras.Text = "Extras"
            mnuOptionen.Text = "Optionen"
            If MasterVersion Then
                mnuHinzuf.Text = "Wort hinzufügen / entfernen"
            Else
                mnuHinzuf.Text = "Wörterbuch anzeigen"
            End If
            mnuVokabeltrainer.Text = "Vokabeltrainer"
            mnuVollvers.Text = "Vollversion kaufen (3,49 €)"
            mnuReg.Text = "Registrieren (via Internet)"
            mnuInfo.Text = "Info..."
            mnuHilfe.Text = "Hilfe"
            cmdSuche.Text = "Suchen"
            grpAuswahl.Text = "Auswahl"
            rdbSchweDe.Text = "Schwedisch-Deutsch"
            rdbDeSchwe.Text = "Deutsch-Schwedisch"
        End If
    End Sub

#End Region

End Class
