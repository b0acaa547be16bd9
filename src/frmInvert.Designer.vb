Partial Public Class frmInvert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents cmdInvert As System.Windows.Forms.Button
    Friend WithEvents cmdSync As System.Windows.Forms.Button
    Friend WithEvents grdInvert As System.Windows.Forms.DataGrid
    Friend WithEvents cmdEntfernen As System.Windows.Forms.Button
    Friend WithEvents cmdSpeichern As System.Windows.Forms.Button
    Friend WithEvents cmdSyncEntf As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdInvert = New System.Windows.Forms.Button
        Me.cmdSync = New System.Windows.Forms.Button
        Me.grdInvert = New System.Windows.Forms.DataGrid
        Me.cmdEntfernen = New System.Windows.Forms.Button
        Me.cmdSpeichern = New System.Windows.Forms.Button
        Me.cmdSyncEntf = New System.Windows.Forms.Button
        CType(Me.grdInvert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdInvert
        '
        Me.cmdInvert.Location = New System.Drawing.Point(16, 32)
        Me.cmdInvert.Name = "cmdInvert"
        Me.cmdInvert.Size = New System.Drawing.Size(112, 24)
        Me.cmdInvert.TabIndex = 0
        Me.cmdInvert.Text = "Invertieren"
        '
        'cmdSync
        '
        Me.cmdSync.Location = New System.Drawing.Point(16, 80)
        Me.cmdSync.Name = "cmdSync"
        Me.cmdSync.Size = New System.Drawing.Size(112, 24)
        Me.cmdSync.TabIndex = 1
        Me.cmdSync.Text = "Synchronisieren"
        '
        'grdInvert
        '
        Me.grdInvert.CaptionVisible = False
        Me.grdInvert.DataMember = ""
        Me.grdInvert.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdInvert.Location = New System.Drawing.Point(160, 32)
        Me.grdInvert.Name = "grdInvert"
        Me.grdInvert.Size = New System.Drawing.Size(304, 352)
        Me.grdInvert.TabIndex = 2
        Me.grdInvert.TabStop = False
        '
        'cmdEntfernen
        '
        Me.cmdEntfernen.Location = New System.Drawing.Point(16, 304)
        Me.cmdEntfernen.Name = "cmdEntfernen"
        Me.cmdEntfernen.Size = New System.Drawing.Size(120, 24)
        Me.cmdEntfernen.TabIndex = 3
        Me.cmdEntfernen.Text = "Entfernen"
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Location = New System.Drawing.Point(16, 352)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(120, 24)
        Me.cmdSpeichern.TabIndex = 4
        Me.cmdSpeichern.Text = "Speichern"
        '
        'cmdSyncEntf
        '
        Me.cmdSyncEntf.Location = New System.Drawing.Point(16, 128)
        Me.cmdSyncEntf.Name = "cmdSyncEntf"
        Me.cmdSyncEntf.Size = New System.Drawing.Size(112, 24)
        Me.cmdSyncEntf.TabIndex = 5
        Me.cmdSyncEntf.Text = "Sync Entfernt"
        '
        'frmInvert
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(474, 398)
        Me.Controls.Add(Me.cmdSyncEntf)
        Me.Controls.Add(Me.cmdSpeichern)
        Me.Controls.Add(Me.cmdEntfernen)
        Me.Controls.Add(Me.grdInvert)
        Me.Controls.Add(Me.cmdSync)
        Me.Controls.Add(Me.cmdInvert)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmInvert"
        Me.Text = "Invertierung"
        Me.TopMost = True
        CType(Me.grdInvert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
