''' <summary>
''' Form that shows Optionen.AnzVokabelTr as text when loaded, closes on OK, and opens a local HTML
''' page through the shell when the buy button is clicked.
''' </summary>
Public Class frmAdvertise_VokabelTrain

    Private Sub frmAdvertise_VokabelTrain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Negative counts are shown as 0, so -3 displays "0".
        If Optionen.AnzVokabelTr >= 0 Then
            lblAnzVokTr.Text = Optionen.AnzVokabelTr
        Else
            lblAnzVokTr.Text = 0
        End If

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The relative path is resolved against the current working directory.
    ''' </summary>
    Private Sub cmdKaufen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKaufen.Click
        '   Hier muss die Bestellseite angesteuert werden.
        System.Diagnostics.Process.Start("Source\Hilfe\kaufen.htm")

    End Sub

End Class
