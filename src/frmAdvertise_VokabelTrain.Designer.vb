Partial Class frmAdvertise_VokabelTrain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMeldung As System.Windows.Forms.Label
    Friend WithEvents lblAnzVokTr As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdKaufen As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAdvertise_VokabelTrain))
        Me.lblMeldung = New System.Windows.Forms.Label
        Me.lblAnzVokTr = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdKaufen = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblMeldung
        '
        Me.lblMeldung.Location = New System.Drawing.Point(8, 8)
        Me.lblMeldung.Name = "lblMeldung"
        Me.lblMeldung.Size = New System.Drawing.Size(232, 32)
        Me.lblMeldung.TabIndex = 0
        Me.lblMeldung.Text = "Der Vokabeltrainer steht Ihnen im Rahmen der Testversion  noch insgesamt"
        '
        'lblAnzVokTr
        '
        Me.lblAnzVokTr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzVokTr.Location = New System.Drawing.Point(8, 48)
        Me.lblAnzVokTr.Name = "lblAnzVokTr"
        Me.lblAnzVokTr.Size = New System.Drawing.Size(64, 24)
        Me.lblAnzVokTr.TabIndex = 1
        Me.lblAnzVokTr.Text = "10"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "mal zur Verfügung."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 48)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Wenn Sie die Vollversion für nur 3,49 € erwerben, können Sie den Vokabeltrainer w" & _
        "eiterhin unbegrenzt nutzen...  "
        '
        'cmdKaufen
        '
        Me.cmdKaufen.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdKaufen.Location = New System.Drawing.Point(128, 168)
        Me.cmdKaufen.Name = "cmdKaufen"
        Me.cmdKaufen.Size = New System.Drawing.Size(112, 24)
        Me.cmdKaufen.TabIndex = 4
        Me.cmdKaufen.Text = "Vollversion Kaufen"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdOK.Location = New System.Drawing.Point(8, 168)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(112, 24)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        '
        'frmAdvertise_VokabelTrain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Orange
        Me.ClientSize = New System.Drawing.Size(250, 200)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdKaufen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAnzVokTr)
        Me.Controls.Add(Me.lblMeldung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAdvertise_VokabelTrain"
        Me.Text = "Wörterbuch Schwedisch-Deutsch 4.0"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
