' Shows the quiz statistics in the shared Statistik array as totals and as a red line chart of
' each entry's share of correct answers. Zeichnen_Statistik redraws everything on load, after
' deletion and on every paint. cmdLoeschen_Click empties the array after a Yes answer and then
' redraws. Texts are German only when Optionen.Sprache is "deutsch"; any other value gives
' Swedish.
Partial Public Class frmStatistik

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub frmStatistik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Sprache_Einstellen_Statistik()
        Zeichnen_Statistik()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub cmdLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoeschen.Click
        If Optionen.Sprache = "deutsch" Then
            ' Erase releases the array, so the redraw below finds Statistik as Nothing and prints
            ' zeros without a chart line.
            If MsgBox("Möchten Sie die Statistik wirklich löschen?", MsgBoxStyle.YesNo, "Wörterbuch Schwedisch-Deutsch 4.0") = vbYes Then Erase Statistik
        Else
            If MsgBox("Skulle du vilja radera statistiken?", MsgBoxStyle.YesNo, "Wörterbuch Schwedisch-Deutsch 4.0") = vbYes Then Erase Statistik
        End If
        Zeichnen_Statistik()
    End Sub

    Private Sub Sprache_Einstellen_Statistik()
        If Optionen.Sprache = "deutsch" Then
            Me.cmdLoeschen.Text = "Statistik löschen"
        Else
            Me.cmdLoeschen.Text = "Radera statistik"
        End If
    End Sub

    ''' <summary>
    ''' Draws straight onto picGrafik in a logical 150 by 100 space. On the vertical axis y=90 is 0
    ''' % and y=30 is 100 %, with 15 units per 25 %.
    ''' </summary>
    Private Sub Zeichnen_Statistik()
        Dim DiagrammX, DiagrammY1, DiagrammY2, DiagrammAbstand As Single
        Dim anzAlle, anzRich As Integer
        Dim i As Integer
        Dim StiftKontur As New Pen(Color.Black, 0.1)
        Dim StiftLinien As New Pen(Color.Red, 0.5)
        Dim SchriftfettK As New Font("Microsoft Sans Serif", 4, FontStyle.Bold)
        Dim SchriftfettU As New Font("Microsoft Sans Serif", 4)
        Dim FarbeSchwarz As New SolidBrush(Color.Black)
        Dim Diagramm As Graphics
        DiagrammX = 18

        ' Refresh clears the box first, so lines from an earlier drawing, such as before a
        ' deletion, do not remain.
        picGrafik.Refresh()
        Diagramm = picGrafik.CreateGraphics
        ' A box of 300 by 200 pixels gives a factor of 2 on each axis, so the point (140, 90)
        ' lands on pixel (280, 180).
        Diagramm.ScaleTransform(picGrafik.Width / 150, picGrafik.Height / 100)

        ' Axes, with tick marks every 15 units. The ticks at 60 and 30, for 50 % and 100 %, are
        ' longer.
        Diagramm.DrawLine(StiftKontur, DiagrammX, 90, 140, 90)
        Diagramm.DrawLine(StiftKontur, DiagrammX, 90, DiagrammX, 28)
        Diagramm.DrawLine(StiftKontur, DiagrammX, 75, DiagrammX + 2, 75)
        Diagramm.DrawLine(StiftKontur, DiagrammX, 60, DiagrammX + 3, 60)
        Diagramm.DrawLine(StiftKontur, DiagrammX, 45, DiagrammX + 2, 45)
        Diagramm.DrawLine(StiftKontur, DiagrammX, 30, DiagrammX + 3, 30)
        For i = 0 To 4
            ' Places the labels 0 % to 100 % at y = 90 - i*15 and centres each by half a text
            ' height. For example, i=2 puts "50 %" at y=60.
            Diagramm.DrawString(CStr(i * 25) & " %", SchriftfettU, FarbeSchwarz, 1, 90 - i * 15 - Diagramm.MeasureString("X", SchriftfettU).Height / 2)
        Next i

        ' Sums over all entries. For example, entries (3 right, 1 wrong) and (2, 4) give anzAlle
        ' 10 and anzRich 5, shown as 50 % each.
        If Not IsNothing(Statistik) Then
            For i = 0 To UBound(Statistik)
                anzAlle += Statistik(i).AnzRichtige + Statistik(i).AnzFalsche
                anzRich += Statistik(i).AnzRichtige
            Next i

            If Optionen.Sprache = "deutsch" Then
                Diagramm.DrawString("Anzahl aller Fragen:", SchriftfettK, FarbeSchwarz, 1, 1)
                Diagramm.DrawString(CStr(anzAlle), SchriftfettK, FarbeSchwarz, 60, 1)
                ' Rows sit 1.2 and 2.4 text heights below the first row at y=1, and the numbers
                ' are aligned at x=60.
                Diagramm.DrawString("davon richtig:", SchriftfettK, FarbeSchwarz, 1, 1 + 1.2 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString(CStr(anzRich) & " (" & Format(anzRich / anzAlle * 100, "0") & " %)", SchriftfettK, FarbeSchwarz, 60, 1 + 1.2 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString("davon falsch:", SchriftfettK, FarbeSchwarz, 1, 1 + 2.4 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString(CStr(anzAlle - anzRich) & " (" & Format(100 - anzRich / anzAlle * 100, "0") & " %)", SchriftfettK, FarbeSchwarz, 60, 1 + 2.4 * Diagramm.MeasureString("X", SchriftfettK).Height)
            Else
                Diagramm.DrawString("Antal av all fragor:", SchriftfettK, FarbeSchwarz, 1, 1)
                Diagramm.DrawString(CStr(anzAlle), SchriftfettK, FarbeSchwarz, 60, 1)
                Diagramm.DrawString("rätt:", SchriftfettK, FarbeSchwarz, 1, 1 + 1.2 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString(CStr(anzRich) & " (" & Format(anzRich / anzAlle * 100, "0") & " %)", SchriftfettK, FarbeSchwarz, 60, 1 + 1.2 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString("fel:", SchriftfettK, FarbeSchwarz, 1, 1 + 2.4 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString(CStr(anzAlle - anzRich) & " (" & Format(100 - anzRich / anzAlle * 100, "0") & " %)", SchriftfettK, FarbeSchwarz, 60, 1 + 2.4 * Diagramm.MeasureString("X", SchriftfettK).Height)
            End If
        Else
            If Optionen.Sprache = "deutsch" Then
                Diagramm.DrawString("Anzahl aller Fragen:", SchriftfettK, FarbeSchwarz, 1, 1)
                Diagramm.DrawString(CStr(0), SchriftfettK, FarbeSchwarz, 60, 1)
                Diagramm.DrawString("davon richtig:", SchriftfettK, FarbeSchwarz, 1, 1 + 1.2 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString(CStr(0) & " (" & CStr(0) & " %)", SchriftfettK, FarbeSchwarz, 60, 1 + 1.2 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString("davon falsch:", SchriftfettK, FarbeSchwarz, 1, 1 + 2.4 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString(CStr(0) & " (" & CStr(0) & " %)", SchriftfettK, FarbeSchwarz, 60, 1 + 2.4 * Diagramm.MeasureString("X", SchriftfettK).Height)
            Else
                Diagramm.DrawString("Antal av all fragor:", SchriftfettK, FarbeSchwarz, 1, 1)
                Diagramm.DrawString(CStr(0), SchriftfettK, FarbeSchwarz, 60, 1)
                Diagramm.DrawString("rätt:", SchriftfettK, FarbeSchwarz, 1, 1 + 1.2 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString(CStr(0) & " (" & CStr(0) & " %)", SchriftfettK, FarbeSchwarz, 60, 1 + 1.2 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString("fel:", SchriftfettK, FarbeSchwarz, 1, 1 + 2.4 * Diagramm.MeasureString("X", SchriftfettK).Height)
                Diagramm.DrawString(CStr(0) & " (" & CStr(0) & " %)", SchriftfettK, FarbeSchwarz, 60, 1 + 2.4 * Diagramm.MeasureString("X", SchriftfettK).Height)
            End If
        End If

        If Not IsNothing(Statistik) Then
            If UBound(Statistik) > 0 Then
                ' Needs at least two entries, since one point has no segment. The points spread
                ' over the 122 units from 18 to 140. For example, five entries (UBound 4) are 30.5
                ' units apart.
                DiagrammAbstand = (140 - DiagrammX) / UBound(Statistik)
                For i = 1 To UBound(Statistik)
                    ' The hit rate is scaled so that 60 units equal 100 % and is measured up from
                    ' the baseline 90. For example, 3 right of 4 gives 45, drawn at y=45, the 75 %
                    ' tick.
                    DiagrammY1 = 60 * Statistik(i - 1).AnzRichtige / (Statistik(i - 1).AnzRichtige + Statistik(i - 1).AnzFalsche)
                    DiagrammY2 = 60 * Statistik(i).AnzRichtige / (Statistik(i).AnzRichtige + Statistik(i).AnzFalsche)
                    Diagramm.DrawLine(StiftLinien, DiagrammX + (i - 1) * DiagrammAbstand, 90 - DiagrammY1, DiagrammX + i * DiagrammAbstand, 90 - DiagrammY2)
                Next i
            End If
        End If
        ' Pens, fonts, brush and Graphics are created fresh on every call, which runs on each
        ' paint, so each is disposed here.
        Diagramm.Dispose() : StiftKontur.Dispose() : StiftLinien.Dispose() : SchriftfettK.Dispose()
        SchriftfettU.Dispose() : FarbeSchwarz.Dispose()

    End Sub

    ''' <summary>
    ''' Repaints the chart whenever the form paints. MyBase.OnPaint is not called, so the form's own
    ''' Paint event is not raised.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Zeichnen_Statistik()

    End Sub

End Class
