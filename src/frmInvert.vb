' Makes the German word the key of the dictionary in mdlDatenInOut.WB and carries it through a
' fixed chain of button handlers, each writing its stage to a file under Source\. Invert builds
' and deduplicates InvWB. Sync merges that file with WB_De_Se.wb into SyncInvWB through Syncro.
' SyncEntf copies the result into EntfSyncInvWB and strips the entries listed in WB_EntfDeSe.wb.
' Entfernen moves the selected grid row into EntfDeSe, and Speichern writes both lists back. Load
' and each handler enable only the next button, so the stages run once each and in this order, and
' every file uses one layout: a "$" line followed by the German, keyword and Swedish lines.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class frmInvert
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ' Deklaration aller Variablen
    Public ViewTables As DataView
    ''' <summary>
    ''' Filled by Syncro from WB_De_Se.wb; its entries overwrite or extend SyncInvWB.
    ''' </summary>
    Public DeSeAlt As New DataTable("DeSeAlt")
    ''' <summary>
    ''' Entries the user has removed: loaded from WB_EntfDeSe.wb in SyncEntf, extended by Entfernen
    ''' and written back by Speichern, so the list carries over between runs.
    ''' </summary>
    Public EntfDeSe As New DataTable("EntfDeSe")
    Public InvWB As New DataTable("InvWB")
    ''' <summary>
    ''' The inverted dictionary after merging with DeSeAlt.
    ''' </summary>
    Public SyncInvWB As New DataTable("SyncInvWB")
    ''' <summary>
    ''' A copy of SyncInvWB minus the removed entries; this is the table the user edits in the grid.
    ''' </summary>
    Public EntfSyncInvWB As New DataTable("EntfSyncInvWB")

    Private Sub frmInvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Die Buttons Entfernen, Sychronisieren, Sync Entf. und Speichern werden deaktiviert
        cmdEntfernen.Enabled = True
        cmdSync.Enabled = False
        cmdSyncEntf.Enabled = False
        ' This overrides the True set two lines up, so Entfernen starts disabled and Invert is the
        ' only usable button.
        cmdEntfernen.Enabled = False
        cmdSpeichern.Enabled = False
    End Sub
    ''' <summary>
    ''' Columns.Add throws DuplicateNameException when a column name already exists, so disabling
    ''' this button at the end keeps the handler from running twice on the same table.
    ''' </summary>
    Private Sub cmdInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvert.Click
        ' Deklaration aller Variablen
        Dim DataRowInvSe As DataRow
        Dim Dateiname As String
        Dim Orientierung1, Orientierung2 As Integer
        ' Spaltennamen der Tabele InvWB
        InvWB.Columns.Add("Deutsch")
        InvWB.Columns.Add("Stichwörter")
        InvWB.Columns.Add("Schwedisch")
        ViewTables = New DataView(InvWB)
        grdInvert.DataSource = ViewTables
        ' Schleifen Beginn
        For Orientierung1 = 0 To mdlDatenInOut.WB.Rows.Count - 1
            ' Neue Zeilen werden erstellt (Rows.NEw)
            DataRowInvSe = InvWB.NewRow()
            ' Befüllen der neuen Zeile mit Daten aus WB
            DataRowInvSe(0) = mdlDatenInOut.WB.Rows(Orientierung1)(2)
            ' Both Deutsch and Stichwörter take WB's column 2, and Schwedisch takes column 0. A WB
            ' row (S, x, G) therefore becomes (G, G, S), and WB's column 1 is dropped.
            DataRowInvSe(1) = mdlDatenInOut.WB.Rows(Orientierung1)(2)
            DataRowInvSe(2) = mdlDatenInOut.WB.Rows(Orientierung1)(0)
            InvWB.Rows.Add(DataRowInvSe)

        Next
        ' For each row in turn, every other row with the same Deutsch value is removed. Example:
        ' Haus/A, Baum/B, Haus/C leaves Haus/A, Baum/B. Both bounds are re-read on each pass
        ' because the row count shrinks.
        Orientierung1 = 0
        Do While Orientierung1 <= InvWB.Rows.Count - 1
            Orientierung2 = 0
            Do While Orientierung2 <= InvWB.Rows.Count - 1
                ' Of the rows sharing the German word of row Orientierung1, that row keeps it and
                ' the others are dropped, so their Swedish meanings are lost rather than merged.
                ' A removal moves the next row up to Orientierung2, so the index advances only otherwise.
                If (InvWB.Rows(Orientierung1)(0) = InvWB.Rows(Orientierung2)(0)) And Not (Orientierung1 = Orientierung2) Then InvWB.Rows.Remove(InvWB.Rows(Orientierung2)) Else Orientierung2 = Orientierung2 + 1
            Loop
            Orientierung1 = Orientierung1 + 1
        Loop
        ' This is a relative path, resolved against the process's current directory;
        ' FileMode.Create replaces any earlier file.
        Dateiname = "Source\WB_Inv_De_Se.wb"
        Dim fileStream As New FileStream(Dateiname, FileMode.Create, FileAccess.Write)
        Dim sw_write As New StreamWriter(fileStream)
        For Orientierung1 = 0 To InvWB.Rows.Count - 1

            ' This is the record layout every reader in this form expects: a "$" marker, then
            ' exactly three lines, with trailing blanks cut by TrimEnd.
            sw_write.WriteLine("$")
            sw_write.WriteLine(CStr(InvWB.Rows(Orientierung1)(0)).TrimEnd)
            sw_write.WriteLine(CStr(InvWB.Rows(Orientierung1)(1)).TrimEnd)
            sw_write.WriteLine(CStr(InvWB.Rows(Orientierung1)(2)).TrimEnd)

        Next
        sw_write.Close()
        ' Sync is enabled only after the file is closed, because Sync reads WB_Inv_De_Se.wb back
        ' from disk.
        cmdInvert.Enabled = False
        cmdSync.Enabled = True
    End Sub
    Private Sub cmdSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSync.Click
        ' Aufruf der Funktion Syncro zum Sychronisieren der beiden Wörterbücher
        Syncro(SyncInvWB, "Source\WB_Inv_De_Se.wb", DeSeAlt, "Source\WB_De_Se.wb")
        Dim Dateiname As String
        Dim Sync_Orientierung As Integer
        Dim fileStream_2 As FileStream
        ' This also runs when Syncro has left early after a missing file, writing whatever rows
        ' SyncInvWB holds.
        Dateiname = "Source\WB_Sync_Inv_De_Se.wb"
        fileStream_2 = New FileStream(Dateiname, FileMode.Create, FileAccess.Write)
        Dim sw_write_2 As New StreamWriter(fileStream_2)
        For Sync_Orientierung = 0 To SyncInvWB.Rows.Count - 1

            sw_write_2.WriteLine("$")
            sw_write_2.WriteLine(CStr(SyncInvWB.Rows(Sync_Orientierung)(0)).TrimEnd)
            sw_write_2.WriteLine(CStr(SyncInvWB.Rows(Sync_Orientierung)(1)).TrimEnd)
            sw_write_2.WriteLine(CStr(SyncInvWB.Rows(Sync_Orientierung)(2)).TrimEnd)

        Next
        sw_write_2.Close()
        cmdSync.Enabled = False
        cmdSyncEntf.Enabled = True

    End Sub
    ''' <summary>
    ''' This handler works on a copy, so SyncInvWB keeps the full synchronized list while
    ''' EntfSyncInvWB loses the removed entries.
    ''' </summary>
    Private Sub cmdSyncEntf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSyncEntf.Click
        Dim DataRowEntf As DataRow
        Dim Dateiname As String
        Dim Entf1_Orientierung, Entf2_Orientierung As Integer
        Dim Orientierung As Integer
        EntfSyncInvWB.Columns.Add("Deutsch")
        EntfSyncInvWB.Columns.Add("Stichwörter")
        EntfSyncInvWB.Columns.Add("Schwedisch")
        Dim fileStream As FileStream

        ' Jeder Suchbegriff wird in eine neue Tabelle kopiert.
        For Orientierung = 0 To SyncInvWB.Rows.Count - 1
            DataRowEntf = EntfSyncInvWB.NewRow()
            DataRowEntf(0) = SyncInvWB.Rows(Orientierung)(0)
            DataRowEntf(1) = SyncInvWB.Rows(Orientierung)(1)
            DataRowEntf(2) = SyncInvWB.Rows(Orientierung)(2)
            EntfSyncInvWB.Rows.Add(DataRowEntf)
        Next
        ' From here on, the grid shows EntfSyncInvWB, and the Entfernen and Speichern handlers
        ' depend on that.
        ViewTables = New DataView(EntfSyncInvWB)
        grdInvert.DataSource = ViewTables
        ' Die Entfernten Wörter werden eingelesen
        Dateiname = "Source\WB_EntfDeSe.wb"
        EntfDeSe.Columns.Add("Deutsch")
        EntfDeSe.Columns.Add("Stichwörter")
        EntfDeSe.Columns.Add("Schwedisch")
        Dim Fehlerliste As System.IO.FileNotFoundException
        ' Only FileNotFoundException is caught; if the removal file does not exist yet, EntfDeSe
        ' stays empty and nothing is stripped.
        Try
            ' Das Oeffnen des Files mit den entfernten Wörtern
            fileStream = New FileStream(Dateiname, FileMode.Open, FileAccess.Read)
            Dim sr_read As StreamReader = New StreamReader(fileStream)
            Do While True
                ' At end of file, ReadLine returns Nothing, which VB's = treats as equal to "", so
                ' the ElseIf ends the loop. Any line other than "$" makes the ElseIf read and drop
                ' the following line as well.
                If sr_read.ReadLine() = "$" Then
                    ' This is shared module state, counted up once per removal entry read and not
                    ' reset here.
                    mdlDatenInOut.WordCounter = mdlDatenInOut.WordCounter + 1
                    DataRowEntf = EntfDeSe.NewRow()
                    DataRowEntf(0) = sr_read.ReadLine
                    DataRowEntf(1) = sr_read.ReadLine
                    DataRowEntf(2) = sr_read.ReadLine

                    EntfDeSe.Rows.Add(DataRowEntf)
                ElseIf sr_read.ReadLine() = "" Then
                    Exit Do
                End If
            Loop
            sr_read.Close()

        Catch Fehlerliste
        End Try
        ' Das Schlimmste folgt
        For Entf1_Orientierung = 0 To EntfDeSe.Rows.Count - 1
            ' For each removed entry, only the first row of EntfSyncInvWB with the same Deutsch
            ' value is removed. Example: removal list {Haus} and rows Haus, Baum leaves Baum. The
            ' Count check follows every step because removals shrink the table.
            Entf2_Orientierung = 0
            Do
                If (EntfDeSe.Rows(Entf1_Orientierung)(0) = EntfSyncInvWB.Rows(Entf2_Orientierung)(0)) Then
                    DataRowEntf = EntfSyncInvWB.Rows(Entf2_Orientierung)
                    EntfSyncInvWB.Rows.Remove(DataRowEntf)
                    Exit Do
                End If
                Entf2_Orientierung = Entf2_Orientierung + 1
                If (Entf2_Orientierung = EntfSyncInvWB.Rows.Count) Then Exit Do
            Loop
        Next
        Dim fileStream_1 As FileStream
        Dateiname = "Source\WB_Entf_Sync_Inv_De_Se.wb"
        fileStream_1 = New FileStream(Dateiname, FileMode.Create, FileAccess.Write)
        Dim sw_write_1 As New StreamWriter(fileStream_1)

        For Orientierung = 0 To EntfSyncInvWB.Rows.Count - 1
            sw_write_1.WriteLine("$")
            sw_write_1.WriteLine(CStr(EntfSyncInvWB.Rows(Orientierung)(0)).TrimEnd)
            sw_write_1.WriteLine(CStr(EntfSyncInvWB.Rows(Orientierung)(1)).TrimEnd)
            sw_write_1.WriteLine(CStr(EntfSyncInvWB.Rows(Orientierung)(2)).TrimEnd)
        Next

        sw_write_1.Close()
        ' Entfernen and Speichern open only now, because EntfDeSe has its columns and the grid
        ' shows EntfSyncInvWB.
        cmdSyncEntf.Enabled = False
        cmdEntfernen.Enabled = True
        cmdSpeichern.Enabled = True
    End Sub
    ''' <summary>
    ''' Moves the selected entry from the shown list into the removal list; EntfDeSe.NewRow works
    ''' because SyncEntf already gave that table its columns.
    ''' </summary>
    Private Sub cmdEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntfernen.Click
        Dim del_Zeile As DataRow

        Dim Entf_Pos As Integer

        ' The grid row number indexes the DataView the grid shows, so it stays right when a click
        ' on a column header has sorted the view.
        Entf_Pos = Me.grdInvert.CurrentCell.RowNumber
        del_Zeile = ViewTables(Entf_Pos).Row

        Dim AnlegeZeile As DataRow = EntfDeSe.NewRow()
        AnlegeZeile(0) = del_Zeile(0)
        AnlegeZeile(1) = del_Zeile(1)
        AnlegeZeile(2) = del_Zeile(2)
        ' Nothing reaches disk here; Speichern writes both tables.
        EntfDeSe.Rows.Add(AnlegeZeile)
        ' Removing the row from the table also drops it from the bound DataView, so it vanishes
        ' from the grid at once.
        EntfSyncInvWB.Rows.Remove(del_Zeile)

    End Sub
    ''' <summary>
    ''' Selecting the whole row of the current cell highlights the entry that Entfernen will move.
    ''' </summary>
    Private Sub grdInvert_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdInvert.CurrentCellChanged

        Dim Cell_Pos As Integer
        Cell_Pos = Me.grdInvert.CurrentCell.RowNumber
        Me.grdInvert.Select(Cell_Pos)

    End Sub
    ''' <summary>
    ''' Overwrites WB_EntfDeSe.wb with EntfDeSe, which already holds the entries read in SyncEntf,
    ''' so earlier removals are kept. The button stays enabled, so it can be pressed again after
    ''' more removals.
    ''' </summary>
    Private Sub cmdSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeichern.Click
        Dim Dateiname As String
        Dim Entf_Orientierung As Integer
        Dim fileStream As FileStream
        Dim fileStream_1 As FileStream
        Dateiname = "Source\WB_EntfDeSe.wb"
        fileStream = New FileStream(Dateiname, FileMode.Create, FileAccess.Write)
        Dim sw_write As New StreamWriter(fileStream)
        ' Speichern der bearbeiteten entfernten Wörter
        For Entf_Orientierung = 0 To EntfDeSe.Rows.Count - 1
            sw_write.WriteLine("$")
            sw_write.WriteLine(CStr(EntfDeSe.Rows(Entf_Orientierung)(0)).TrimEnd)
            sw_write.WriteLine(CStr(EntfDeSe.Rows(Entf_Orientierung)(1)).TrimEnd)
            sw_write.WriteLine(CStr(EntfDeSe.Rows(Entf_Orientierung)(2)).TrimEnd)
        Next
        sw_write.Close()
        ' Speichern der neuen Wörter
        Dateiname = "Source\WB_New_De_Se.wb"
        fileStream_1 = New FileStream(Dateiname, FileMode.Create, FileAccess.Write)
        Dim sw_write_1 As New StreamWriter(fileStream_1)
        For Entf_Orientierung = 0 To EntfSyncInvWB.Rows.Count - 1
            sw_write_1.WriteLine("$")
            sw_write_1.WriteLine(CStr(EntfSyncInvWB.Rows(Entf_Orientierung)(0)).TrimEnd)
            sw_write_1.WriteLine(CStr(EntfSyncInvWB.Rows(Entf_Orientierung)(1)).TrimEnd)
            sw_write_1.WriteLine(CStr(EntfSyncInvWB.Rows(Entf_Orientierung)(2)).TrimEnd)
        Next

        sw_write_1.Close()
    End Sub
    ''' <summary>
    ''' Reads both files into the given tables, then merges Table_2 into Table_1 by Deutsch value: a
    ''' match is overwritten with Table_2's three values, and a new word is appended. Example:
    ''' Table_1 holds Haus/A, and Table_2 holds Haus/B and Baum/C, so Table_1 ends with Haus/B and
    ''' Baum/C.
    ''' </summary>
    Public Sub Syncro(ByRef Table_1 As DataTable, ByVal Pfad_1 As String, ByRef Table_2 As DataTable, ByVal Pfad_2 As String)
        ' Ziel ist es die beiden DataTables Table_1 und Table_2 sinnvoll zu synchronisieren.
        ' Die Sychronisation sollte nach folgenden Kriterien ablaufen
        ' 1. Alle in Table_2 neu hizugekommen Wörter nach Table_1 einfügen
        ' 2. Table_1 dabei auf dem aktuellen Stand halten bezogen auf die Wörter aus Table_2
        ' 3. Hinzugekommene Bedeutungen an Table_1 anfügen

        Dim DataRowSync As DataRow
        Dim i, j As Integer
        Dim Eintrag_gefunden As Boolean
        ' Spaltenüberschriften der beiden Datatables erstellen
        Table_1.Columns.Add("Deutsch")
        Table_1.Columns.Add("Stichwörter")
        Table_1.Columns.Add("Schwedisch")
        ' The grid switches to Table_1, so it shows the merged list.
        ViewTables = New DataView(Table_1)
        grdInvert.DataSource = ViewTables
        ' Beide Worterbücher einlesen

        Dim fileStream As FileStream
        Dim sr_read As StreamReader
        Dim Fehlerliste As System.IO.FileNotFoundException
        ' If either file is missing, a message appears and the merge is skipped, leaving whatever
        ' has been read so far in the tables.
        Try
            fileStream = New FileStream(Pfad_1, FileMode.Open, FileAccess.Read)
            sr_read = New StreamReader(fileStream)
            Do While True
                If sr_read.ReadLine() = "$" Then
                    DataRowSync = Table_1.NewRow()
                    DataRowSync(0) = sr_read.ReadLine
                    DataRowSync(1) = sr_read.ReadLine
                    DataRowSync(2) = sr_read.ReadLine
                    Table_1.Rows.Add(DataRowSync)

                ElseIf sr_read.ReadLine() = "" Then
                    Exit Do
                End If
            Loop
            sr_read.Close()
        Catch Fehlerliste
            MsgBox("Fehler beim Einlesen der ersten Tabelle.")
            ' Sub wird verlassen
            Exit Sub
        End Try

        ' Table_2 gets its columns only after the first file was read, so a missing first file
        ' leaves it without columns.
        Table_2.Columns.Add("Deutsch")
        Table_2.Columns.Add("Stichwörter")
        Table_2.Columns.Add("Schwedisch")
        Dim fileStream_1 As FileStream
        Dim sr_read_1 As StreamReader

        Try
            fileStream_1 = New FileStream(Pfad_2, FileMode.Open, FileAccess.Read)
            sr_read_1 = New StreamReader(fileStream_1)
            Do While True
                If sr_read_1.ReadLine() = "$" Then
                    DataRowSync = Table_2.NewRow()
                    DataRowSync(0) = sr_read_1.ReadLine
                    DataRowSync(1) = sr_read_1.ReadLine
                    DataRowSync(2) = sr_read_1.ReadLine
                    Table_2.Rows.Add(DataRowSync)
                ElseIf sr_read_1.ReadLine() = "" Then
                    Exit Do
                End If
            Loop
            sr_read_1.Close()
        Catch Fehlerliste
            MsgBox("Fehler beim Einlesen der zweiten Tabelle.")
            ' Sub wird verlassen
            Exit Sub
        End Try

        For i = 0 To Table_2.Rows.Count - 1
            ' Step 1
            Eintrag_gefunden = False
            ' The row is built detached; it is added only when no match exists, and otherwise its
            ' values are copied into the match.
            DataRowSync = Table_1.NewRow()
            DataRowSync(0) = Table_2.Rows(i)(0)
            DataRowSync(1) = Table_2.Rows(i)(1)
            DataRowSync(2) = Table_2.Rows(i)(2)
            ' The bound is taken when the For starts, but rows appended in earlier iterations are
            ' searched too. A word repeated in Table_2 therefore updates the row added for its
            ' first occurrence.
            For j = 0 To Table_1.Rows.Count - 1
                If (DataRowSync(0) = Table_1.Rows(j)(0)) Then
                    Eintrag_gefunden = True
                    ' Column 0 gets back the value it already matched; only columns 1 and 2 change
                    ' content.
                    Table_1.Rows(j)(0) = DataRowSync(0)
                    Table_1.Rows(j)(1) = DataRowSync(1)
                    Table_1.Rows(j)(2) = DataRowSync(2)
                    Exit For
                End If
            Next
            If Not Eintrag_gefunden Then Table_1.Rows.Add(DataRowSync)
            ' Step 1 abgeschlossen

        Next
    End Sub
End Class
