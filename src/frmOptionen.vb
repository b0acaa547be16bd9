' Options dialog that copies the shared Optionen settings into a checkbox and two radio buttons on
' load, labels itself in Swedish or German, and writes the choices back only when OK is clicked.
' Any Sprache value other than "schwedisch" counts as German.
Partial Public Class frmOptionen

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub frmOptionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkSonderz.Checked = Optionen.AnzeigeSonderz
        If Optionen.Sprache = "schwedisch" Then
            rdbSchwed.Checked = True
        Else
            rdbDeutsch.Checked = True
        End If
        Sprache_Einstellen_Optionen()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Optionen.AnzeigeSonderz = chkSonderz.Checked
        If rdbSchwed.Checked Then
            Optionen.Sprache = "schwedisch"
        Else
            Optionen.Sprache = "deutsch"
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads the stored setting rather than the radio buttons, so a newly chosen language shows in
    ''' this dialog only when it next loads.
    ''' </summary>
    Sub Sprache_Einstellen_Optionen()
        If Optionen.Sprache = "schwedisch" Then
            Me.Text = "Alternativ"
            grpSprache.Text = "Språk"
            rdbSchwed.Text = "Svenska"
            rdbDeutsch.Text = "Tyska"
            chkSonderz.Text = "Visa specialtecken"
        Else
            Me.Text = "Optionen"
            grpSprache.Text = "Sprache"
            rdbSchwed.Text = "Schwedisch"
            rdbDeutsch.Text = "Deutsch"
            chkSonderz.Text = "Sonderzeichen anzeigen"
        End If
    End Sub

End Class
