' A form for browsing and editing a two-language dictionary table. On load it sets its captions,
' hides controls according to MasterVersion and Optionen, and binds grdTabelle to ViewWB. Adding
' and removing entries changes WB directly and keeps WordCounter and the count label in step by
' hand, and OK saves through Write_WB. Typing in txtSprache_1 jumps to the first grid row whose
' first column starts with the typed text, and moving the grid's current cell copies that row into
' the three boxes. Each box's GotFocus records its name in CurTxtBox, which tells the
' special-character buttons where to insert.
Option Strict Off
Option Explicit On 
Partial Public Class frmVerwalten

    Public Sub New()
        MyBase.New()

        'Der Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Code nach dem Aufruf von InitializeComponent hinzu

    End Sub

    Private Sub frmVerwalten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Sprache_Einstellen_Verwalten()

        ' Hiding the special-character buttons moves the count labels up to 270 and shrinks the
        ' form to 318, so no empty strip is left where the buttons were.
        If MasterVersion Then
            If Optionen.AnzeigeSonderz = False Then
                cmdAO.Visible = False
                cmdAE.Visible = False
                cmdOE.Visible = False
                cmdUE.Visible = False
                cmdSZ.Visible = False
                lblBeschrAnzEintr.Top = 270
                lblAnzEintr.Top = 270
                Me.Height = 318
            End If
        Else
            cmdAO.Visible = False
            cmdAE.Visible = False
            cmdOE.Visible = False
            cmdUE.Visible = False
            cmdSZ.Visible = False
            lblBeschrAnzEintr.Top = 270
            lblAnzEintr.Top = 270
            Me.Height = 318

            'Readonly-Modus
            cmdEntfernen.Visible = False
            cmdHinzufg.Visible = False
            cmdInvert.Visible = False
            ' Outside MasterVersion the boxes become read-only and leave the tab order, so entries
            ' can still be viewed by moving through the grid but not edited.
            txtSprache_1.ReadOnly = True
            txtSprache_2.ReadOnly = True
            txtStichw_1.ReadOnly = True
            txtSprache_1.TabStop = False
            txtSprache_2.TabStop = False
            txtStichw_1.TabStop = False
        End If

        grdTabelle.DataSource = ViewWB
        ' lblBeschrAnzEintr ends with an open parenthesis, and this label closes it, so with 12
        ' entries the two read as "(Anzahl Einträge" and "12)".
        lblAnzEintr.Text = WordCounter & ")"

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Within this form, only this handler calls Write_WB, passing the dictionary name held in
        ' Optionen.Woerterb.
        Write_WB(Optionen.Woerterb)
        Me.Close()
    End Sub

    Private Sub cmdHinzufg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHinzufg.Click

        Dim Neu As DataRow

        ' All three boxes must be filled before a row can be added.
        If txtSprache_1.Text = "" Or txtSprache_2.Text = "" Or txtStichw_1.Text = "" Then
            txtSprache_1.Focus()
            Exit Sub
        ElseIf grdTabelle.CurrentCell.RowNumber >= 0 Then
            If grdTabelle.Item(grdTabelle.CurrentCell.RowNumber, 0) = txtSprache_1.Text And grdTabelle.Item(grdTabelle.CurrentCell.RowNumber, 1) = txtStichw_1.Text And grdTabelle.Item(grdTabelle.CurrentCell.RowNumber, 2) = txtSprache_2.Text Then
                txtSprache_1.Focus()
                Exit Sub
            End If
        End If

        Neu = WB.NewRow
        ' The column order is first language, keyword, second language, so the keyword goes to
        ' column 1 and the second language to column 2.
        Neu(0) = txtSprache_1.Text
        Neu(1) = txtStichw_1.Text
        Neu(2) = txtSprache_2.Text
        WB.Rows.Add(Neu)

        ' WordCounter is adjusted by hand rather than recounted from WB, so it relies on every add
        ' and remove going through these handlers.
        WordCounter = WordCounter + 1
        txtSprache_1.Text = ""
        txtStichw_1.Text = ""
        txtSprache_2.Text = ""
        txtSprache_1.Focus()

        lblAnzEintr.Text = WordCounter & ")"

    End Sub

    Private Sub cmdEntfernen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEntfernen.Click

        Dim Neu, lZeile As DataRow
        Dim i As Integer

        ' This detached row only holds the current grid row's three values for comparison and is
        ' never added to WB.
        Neu = WB.NewRow
        Neu(0) = grdTabelle(grdTabelle.CurrentCell.RowNumber, 0)
        Neu(1) = grdTabelle(grdTabelle.CurrentCell.RowNumber, 1)
        Neu(2) = grdTabelle(grdTabelle.CurrentCell.RowNumber, 2)

        If grdTabelle.CurrentCell.RowNumber >= 0 And grdTabelle.IsSelected(grdTabelle.CurrentCell.RowNumber) Then
            For i = 0 To WB.Rows.Count - 1
                ' Rows match on all three columns. Only the first match is removed.
                If Neu(0) = WB.Rows(i).Item(0) And Neu(1) = WB.Rows(i).Item(1) And Neu(2) = WB.Rows(i).Item(2) Then
                    lZeile = WB.Rows(i)
                    ' Exit For also keeps the loop from reading past the end of the collection,
                    ' which has just shrunk by one.
                    WB.Rows.Remove(lZeile)
                    txtSprache_1.Text = ""
                    txtStichw_1.Text = ""
                    txtSprache_2.Text = ""
                    txtSprache_1.Focus()
                    WordCounter = WordCounter - 1
                    lblAnzEintr.Text = WordCounter & ")"
                    Exit For
                End If
            Next i
        Else
            txtSprache_1.Focus()
        End If

    End Sub

    Private Sub cmdAO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAO.Click

        'The CurTxtBox - общая переменная, которая показывает текущий текст бокс. Чтобы сделать TB, где 
        'курсор? Для этого вызываем событие  Gotfocus  на одном из TB.
        Select Case CurTxtBox
            Case "txtSprache_1"
                Symbol_Einfuegen("å", txtSprache_1)
            Case "txtStichw_1"
                Symbol_Einfuegen("å", txtStichw_1)
            Case "txtSprache_2"
                Symbol_Einfuegen("å", txtSprache_2)
        End Select

    End Sub

    Private Sub cmdAE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAE.Click

        Select Case CurTxtBox
            Case "txtSprache_1"
                Symbol_Einfuegen("ä", txtSprache_1)
            Case "txtStichw_1"
                Symbol_Einfuegen("ä", txtStichw_1)
            Case "txtSprache_2"
                Symbol_Einfuegen("ä", txtSprache_2)
        End Select

    End Sub

    Private Sub cmdOE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOE.Click

        Select Case CurTxtBox
            Case "txtSprache_1"
                Symbol_Einfuegen("ö", txtSprache_1)
            Case "txtStichw_1"
                Symbol_Einfuegen("ö", txtStichw_1)
            Case "txtSprache_2"
                Symbol_Einfuegen("ö", txtSprache_2)
        End Select

    End Sub

    Private Sub cmdUE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUE.Click

        Select Case CurTxtBox
            Case "txtSprache_1"
                Symbol_Einfuegen("ü", txtSprache_1)
            Case "txtStichw_1"
                Symbol_Einfuegen("ü", txtStichw_1)
            Case "txtSprache_2"
                Symbol_Einfuegen("ü", txtSprache_2)
        End Select

    End Sub

    Private Sub cmdSZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSZ.Click

        Select Case CurTxtBox
            Case "txtSprache_1"
                Symbol_Einfuegen("ß", txtSprache_1)
            Case "txtStichw_1"
                Symbol_Einfuegen("ß", txtStichw_1)
            Case "txtSprache_2"
                Symbol_Einfuegen("ß", txtSprache_2)
        End Select

    End Sub

    Private Sub txtSprache_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSprache_1.TextChanged

        ' Removing a character sets Text and re-enters this handler, so lText is read only after
        ' the strip.
        Kontr_Verbot_Zeichen(txtSprache_1)
        Dim lText As String = txtSprache_1.Text

        Dim i As Integer

        For i = 0 To ViewWB.Count - 1
            grdTabelle.UnSelect(i)
        Next i

        For i = 0 To ViewWB.Count - 1

            ' InStr returning 1 means the typed text is a prefix, so "hu" matches a row "hus" but
            ' not "ahus".
            If txtSprache_1.Text <> "" And InStr(grdTabelle.Item(i, 0), txtSprache_1.Text) = 1 Then
                grdTabelle.Select(i)
                ' Changing CurrentRowIndex raises CurrentCellChanged, which overwrites
                ' txtSprache_1 with the row's full value. The next two lines therefore restore the
                ' typed text and put the caret back at its end.
                If grdTabelle.CurrentRowIndex <> i Then grdTabelle.CurrentRowIndex = i : txtSprache_1.Focus() 'damit neue Eingabe wieder als Suchstring dient
                txtSprache_1.Text = lText
                txtSprache_1.SelectionStart = Len(txtSprache_1.Text)
                txtStichw_1.Text = grdTabelle.Item(i, 1)
                txtSprache_2.Text = grdTabelle.Item(i, 2)
                Exit For
            End If

        Next i

    End Sub

    ''' <summary>
    ''' The keyword and second-language boxes only strip forbidden characters and do not search.
    ''' </summary>
    Private Sub txtStichw_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStichw_1.TextChanged
        Kontr_Verbot_Zeichen(txtStichw_1)
    End Sub

    Private Sub txtSprache_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSprache_2.TextChanged
        Kontr_Verbot_Zeichen(txtSprache_2)
    End Sub

    Private Sub txtSprache_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSprache_1.GotFocus
        CurTxtBox = "txtSprache_1"
    End Sub

    Private Sub txtStichw_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStichw_1.GotFocus
        CurTxtBox = "txtStichw_1"
    End Sub

    Private Sub txtSprache_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSprache_2.GotFocus
        CurTxtBox = "txtSprache_2"
    End Sub

    Private Sub grdTabelle_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTabelle.CurrentCellChanged

        Dim Rown As Integer

        Rown = grdTabelle.CurrentCell.RowNumber
        ' Setting this text raises txtSprache_1's TextChanged search. If an earlier row has the
        ' same first-column value, that search makes the earlier row current, and the copies below
        ' then fill the boxes from whichever row ends up current.
        txtSprache_1.Text = grdTabelle.Item(Rown, 0)
        txtStichw_1.Text = grdTabelle.Item(Rown, 1)
        txtSprache_2.Text = grdTabelle.Item(Rown, 2)

        grdTabelle.Select(Rown)

    End Sub

    ''' <summary>
    ''' Each pass removes only the first "$", line feed and carriage return. Setting Text raises the
    ''' box's TextChanged, which calls this again, so "a$b$c" becomes "ab$c" and then "abc". The
    ''' caret is left where the removed character stood.
    ''' </summary>
    Sub Kontr_Verbot_Zeichen(ByRef txtbox As TextBox)

        Dim i, tmp As Integer
        Dim ChNew(2) As String

        'verbotene Zeichen
        ChNew(0) = "$"
        ' The boxes are multiline, so the carriage return and line feed from Enter are stripped
        ' along with "$".
        ChNew(1) = Chr(10)
        ChNew(2) = Chr(13)

        'Zeichen löschen und mit dem Cursor einrücken.
        For i = 0 To UBound(ChNew)
            tmp = InStr(txtbox.Text, ChNew(i))
            If tmp > 0 Then
                ' tmp is 1-based, so for "ab$c" tmp is 3, and "ab" plus "c" drops the "$".
                txtbox.Text = txtbox.Text.Substring(0, tmp - 1) & txtbox.Text.Substring(tmp, Len(txtbox.Text) - tmp)
                txtbox.SelectionStart = tmp - 1
                txtbox.SelectionLength = 0
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Inserts at the caret and ignores SelectionLength, so selected text is kept. "Mal" with the
    ''' caret at 1 and "å" gives "Måal" with the caret at 2.
    ''' </summary>
    Sub Symbol_Einfuegen(ByVal Symbol As String, ByRef txtBox As TextBox)

        Dim Vor As String
        Dim Nach As String

        Vor = txtBox.Text.Substring(0, txtBox.SelectionStart)
        Vor = Vor & Symbol
        Nach = txtBox.Text.Substring(txtBox.SelectionStart, Len(txtBox.Text) - txtBox.SelectionStart)
        txtBox.Text = Vor & Nach
        ' The button click took focus from the box, so focus is returned before placing the caret.
        ' Setting Text above already raised the box's TextChanged handler, which for txtSprache_1
        ' also runs the search.
        txtBox.Focus()
        txtBox.SelectionStart = Len(Vor)
        txtBox.SelectionLength = 0

    End Sub

    Public Sub Sprache_Einstellen_Verwalten()

        ' Any value of Optionen.Sprache other than "schwedisch" gives German captions. The
        ' language labels follow the dictionary direction: "Se_De" puts Swedish first, and any
        ' other value puts German first.
        If Optionen.Sprache = "schwedisch" Then

            Me.Text = "Visa Ordbok"
            lblStichw.Text = "Sökbegrepp..."

            If Optionen.Woerterb = "Se_De" Then
                lblSprache_1.Text = "Svenska:"
                lblSprache_2.Text = "Tyska:"
            Else
                lblSprache_1.Text = "Tyska:"
                lblSprache_2.Text = "Svenska:"
            End If

            cmdEntfernen.Text = "Radera"
            cmdHinzufg.Text = "Tillägga"
            lblBeschrAnzEintr.Text = "(Antal ord"

        Else

            Me.Text = "Wörterbuch anzeigen"
            lblStichw.Text = "Stichwörter..."

            If Optionen.Woerterb = "Se_De" Then
                lblSprache_1.Text = "Schwedisch:"
                lblSprache_2.Text = "Deutsch:"
            Else
                lblSprache_1.Text = "Deutsch:"
                lblSprache_2.Text = "Schwedisch:"
            End If

            cmdEntfernen.Text = "Entfernen"
            cmdHinzufg.Text = "Hinzufügen"
            lblBeschrAnzEintr.Text = "(Anzahl Einträge"

        End If

    End Sub

    Private Sub cmdInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvert.Click

        ' The invert dialog opens only for the "Se_De" dictionary. It is disposed explicitly
        ' because a form shown with ShowDialog is not disposed when it closes.
        If Optionen.Woerterb = "Se_De" Then
            Dim frmDialog As New frmInvert
            frmDialog.ShowDialog()
            frmDialog.Dispose()
        End If

    End Sub

    Private Sub grdTabelle_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles grdTabelle.Navigate

    End Sub

End Class
