' Shows a purchase prompt whose two buttons get the captions "buy full version" and "keep using
' trial" in a random order on each load. Each button's click handler checks its current caption to
' decide whether to open the local purchase page before closing. Clicking the logo opens the local
' help index. A code typed into the text box is compared with three fixed strings: a match sets
' Optionen.VollVersion and closes the form, and a mismatch shows an error box. Pressing Enter in
' the text box runs the same check.
Partial Public Class frmAdvertise

    Public Sub New()
        MyBase.New()

        'Wird vom Windows Form-Designer benötigt.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem Aufruf von InitializeComponent() hinzu

    End Sub

    Private Sub frmAdvertise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Zufall As Integer

        Randomize()
        ' Rnd returns a value in [0,1), so 2*Rnd+1 lies in [1,3) and Int yields 1 or 2; for
        ' example, Rnd=0.7 gives 2.4, then 2, which puts the trial caption on the first button.
        Zufall = Int(2 * Rnd + 1)
        If Zufall = 1 Then
            cmdAdvert1.Text = "Vollversion kaufen (3,49 €)"
            cmdAdvert2.Text = "Testversion weiternutzen"
        Else
            cmdAdvert1.Text = "Testversion weiternutzen"
            cmdAdvert2.Text = "Vollversion kaufen (3,49 €)"
        End If
        ' The trial button gets tab index 0 on whichever side it lands, so it takes initial focus.
        If cmdAdvert1.Text = "Testversion weiternutzen" Then
            cmdAdvert1.TabIndex = 0
            cmdAdvert2.TabIndex = 1
        Else
            cmdAdvert2.TabIndex = 0
            cmdAdvert1.TabIndex = 1
        End If
    End Sub

    Private Sub cmdAdvert1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvert1.Click
        ' The handler decides by caption rather than by button, so this string must match the one
        ' set in Load exactly.
        If cmdAdvert1.Text = "Vollversion kaufen (3,49 €)" Then
            System.Diagnostics.Process.Start("Source\Hilfe\kaufen.htm")
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmdAdvert2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvert2.Click
        If cmdAdvert2.Text = "Vollversion kaufen (3,49 €)" Then
            System.Diagnostics.Process.Start("Source\Hilfe\kaufen.htm")
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub picLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.Click
        System.Diagnostics.Process.Start("Source\Hilfe\index.htm")
        Me.Close()
    End Sub

    Private Sub picLogo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.MouseHover
        picLogo.Cursor = Cursors.Hand
    End Sub

    Private Sub cmdAnmeldung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnmeldung.Click
        Dim Eingabe1 As String
        Dim Eingabe2 As String
        Dim Eingabe3 As String

        Eingabe1 = "<ACTIVATION_CODE_1>"
        Eingabe2 = "<ACTIVATION_CODE_2>"
        Eingabe3 = "<ACTIVATION_CODE_3>"

        If txtAnmeldung.Text = Eingabe1 Or txtAnmeldung.Text = Eingabe2 Or txtAnmeldung.Text = Eingabe3 Then
            Optionen.VollVersion = True
            Me.Close()
        Else
            MsgBox("Der von Ihnen eingegebene Code ist nicht richtig. Bitte überprüfen Sie Ihre Eingabe!", , "Wörterbuch Schwedisch-Deutsch 4.0")
        End If
    End Sub

    Private Sub txtAnmeldung_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnmeldung.KeyPress
        ' Keys.Enter is 13, the carriage return that the Enter key produces as KeyChar.
        If e.KeyChar = ChrW(Keys.Enter) Then
            cmdAnmeldung_Click(sender, e)
        End If
    End Sub

End Class
