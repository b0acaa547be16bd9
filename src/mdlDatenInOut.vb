''' <summary>
''' Holds the program's shared state (options, the dictionary table with its sorted view, and
''' per-entry statistics) and loads and saves each part as line-based text files under the relative
''' folder Source. The options file is five lines in a fixed order, written and read back in that
''' same order. Dictionary and statistics files hold records that each begin with a "$" line
''' followed by a fixed number of field lines: three for a dictionary entry, two for a statistics
''' entry. The statistics routines pick their file from Optionen.Woerterb, so the options must be
''' loaded before statistics are read or written.
''' </summary>
Module mdlDatenInOut
    '## Daten-Ein- und Ausgabe ###########################################################
    Public WB As New DataTable("WB")            ' bewahrt die Daten der Wörterbücher auf
    ''' <summary>
    ''' Row positions used by the search code, such as SuchIndex, refer to this sorted view and not
    ''' to the row order of WB.
    ''' </summary>
    Public ViewWB As DataView                   ' View-Objekt des  Wörterbuches (sortieren)

    '## Optionen ##########################################################################
    Public Structure Options
        Public AnzeigeSonderz As Boolean ' Soll die Rubrik Sonderzeichen angezeigt werden ?
        Public VollVersion As Boolean    ' Ist das Programm die Vollversion ?
        Public Woerterb As String        ' gewähltes Wörterbuch 
        Public Sprache As String         ' gewählte Sprache der Anwendung Deutsch/Schwedisch
        Public AnzVokabelTr As Integer   ' Anzahl der Vokabeln die für ein Training verwendet 
    End Structure
    ''' <summary>
    ''' A single shared instance whose fields stay False, Nothing or 0 until Read_Options runs.
    ''' </summary>
    Public Optionen As Options

    ''' <summary>
    ''' Read_WB adds one for each record and never resets it, so after loading two dictionaries it
    ''' holds the total of both.
    ''' </summary>
    Public WordCounter As Integer = 0        ' Anzahl der ein gelesenen Wörter
    ''' <summary>
    ''' The line order must match Write_Options. Only a missing file falls back to the defaults
    ''' below; a line that cannot be converted makes CType throw, and that exception is not caught
    ''' here.
    ''' </summary>
    Public Sub Read_Options()                ' Einlesen der Optionen aus der Datei Optionen.txt
        Dim Dateiname As String = "Source\Optionen.txt"
        Try
            Dim Datei As New IO.FileStream(Dateiname, IO.FileMode.Open, IO.FileAccess.Read)
            Dim ReadFromDisc As New IO.StreamReader(Datei)      ' Reader-Objekt anlegen
            With Optionen
                ' CType accepts the "True"/"False" text that CStr produces in Write_Options.
                .AnzeigeSonderz = CType(ReadFromDisc.ReadLine, Boolean)
                .VollVersion = CType(ReadFromDisc.ReadLine, Boolean)
                .Woerterb = ReadFromDisc.ReadLine
                .Sprache = ReadFromDisc.ReadLine
                .AnzVokabelTr = CType(ReadFromDisc.ReadLine, Integer)
            End With
            ReadFromDisc.Close()
        Catch FileNotFound As IO.FileNotFoundException
            ' Standard Werte 
            With Optionen
                .AnzeigeSonderz = True
                .VollVersion = False
                .Woerterb = "Se_De"
                .Sprache = "deutsch"
                .AnzVokabelTr = 10
            End With
        End Try
    End Sub

    Public Sub Write_Options()
        Dim Dateiname As String = "Source\Optionen.txt"
        ' FileMode.Create replaces any existing file, so the five lines below become the whole
        ' file.
        Dim Datei As New IO.FileStream(Dateiname, IO.FileMode.Create, IO.FileAccess.Write)
        Dim WriteToDisc As New IO.StreamWriter(Datei)           ' Writer-Objekt anlegen
        With Optionen
            WriteToDisc.WriteLine(CStr(.AnzeigeSonderz))
            WriteToDisc.WriteLine(CStr(.VollVersion))
            WriteToDisc.WriteLine(.Woerterb)
            WriteToDisc.WriteLine(.Sprache)
            WriteToDisc.WriteLine(CStr(.AnzVokabelTr))
        End With
        WriteToDisc.Close()
    End Sub

    '## Einlese-Prozedur ####################################################################
    Public Sub Read_WB(ByRef Sprache As String)

        WB.Clear()
        ' Assigning a new table drops the old rows and columns, so a view built earlier still
        ' points at the old table.
        WB = New DataTable("WB")
        ViewWB = New DataView(WB)
        ' Column 1 always holds the keywords, which the search code reads by index. Only the outer
        ' columns swap places: for "Se_De", Swedish is column 0 and German is column 2.
        If Sprache = "Se_De" Then
            WB.Columns.Add("Schwedisch")
            WB.Columns.Add("Stichwörter")
            WB.Columns.Add("Deutsch")
        Else
            WB.Columns.Add("Deutsch")
            WB.Columns.Add("Stichwörter")
            WB.Columns.Add("Schwedisch")
        End If
        ' The view is rebuilt after the columns exist, so Sort below can name a column.
        ViewWB = New DataView(WB)

        ' The sort column comes from Optionen.Woerterb and not from the Sprache parameter. Both
        ' names exist in either layout; for example, with Sprache "Se_De" and any other Woerterb,
        ' the view sorts by Deutsch, which is column 2.
        If Optionen.Woerterb = "Se_De" Then
            ViewWB.Sort = "Schwedisch"
        Else
            ViewWB.Sort = "Deutsch"
        End If
        ' Example: Sprache "Se_De" gives Source\WB_Se_De.wb.
        Dim Dateiname As String = "Source\WB_" & Sprache & ".wb"         ' Identifier in Filename
        Try
            Dim Datei As New IO.FileStream(Dateiname, IO.FileMode.Open, IO.FileAccess.Read)
            Dim ReadFromDisc As New IO.StreamReader(Datei)      ' Reader-Objekt anlegen
            Dim InDaten As DataRow   'Datensatz-Objekt

            Do
                ' A "$" line starts a record, and the next three lines fill columns 0 to 2 in the
                ' table's column order. At the end of the file ReadLine returns Nothing, which
                ' VB's = treats as equal to "", so the ElseIf ends the loop.
                If ReadFromDisc.ReadLine = "$" Then          'Start eines neuen Datensatzes
                    WordCounter += 1
                    InDaten = WB.NewRow()       'erzeuge Datensatz-Objekt
                    InDaten(0) = ReadFromDisc.ReadLine
                    InDaten(1) = ReadFromDisc.ReadLine
                    InDaten(2) = ReadFromDisc.ReadLine
                    WB.Rows.Add(InDaten)        ' Objekt zur Collection hinzufügen
                ElseIf ReadFromDisc.ReadLine = "" Then       'Ende der Datei
                    Exit Do
                End If
            Loop

            ReadFromDisc.Close()
        Catch NoFileFound As IO.FileNotFoundException
            ' If the file is missing, WB keeps its columns but has no rows.
            MsgBox("Die Wörterbuchdatei kann nicht gefunden werden." & Chr(10) & "Bitte setzen Sie sich mit dem Autor des Programms unter" & Chr(10) & "www.vokabel-autor.example um die Datei kostenlos zu ersetzen!", , "Wörterbuch Schwedisch-Deutsch 4.0")
        End Try

    End Sub
    '## Schreib-Prozedur ####################################################################
    Public Sub Write_WB(ByRef Sprache As String)

        Dim Dateiname As String = "Source\WB_" & Sprache & ".wb"    ' Identifier in Filename !!!!!
        Dim Datei As New IO.FileStream(Dateiname, IO.FileMode.Create, IO.FileAccess.Write)
        Dim WriteToDisc As New IO.StreamWriter(Datei)           ' Writer-Objekt anlegen

        Dim iCount As Integer
        ' Rows are written in the table's own order, not in the sorted order of ViewWB.
        For iCount = 0 To WB.Rows.Count - 1
            WriteToDisc.WriteLine("$")
            ' CStr throws on a DBNull field, so every field needs a value. TrimEnd removes
            ' trailing spaces before the field is saved.
            WriteToDisc.WriteLine(CStr(WB.Rows(iCount)(0)).TrimEnd)
            WriteToDisc.WriteLine(CStr(WB.Rows(iCount)(1)).TrimEnd)
            WriteToDisc.WriteLine(CStr(WB.Rows(iCount)(2)).TrimEnd)
        Next

        WriteToDisc.Close()
    End Sub

    '## Statistik ######################################################################
    Public Structure Stat
        Public AnzRichtige As Integer
        Public AnzFalsche As Integer
    End Structure
    ''' <summary>
    ''' Stays Nothing until at least one record has been read.
    ''' </summary>
    Public Statistik() As Stat

    Public Sub Read_Statistik()

        Dim Dateiname As String
        If Optionen.Woerterb = "Se_De" Then
            Dateiname = "Source\Statistik_SeDe.txt"
        Else
            Dateiname = "Source\Statistik_DeSe.txt"
        End If
        ' Erase sets the array to Nothing, so each load starts empty. If no file exists, it stays
        ' Nothing.
        Erase Statistik
        Try
            Dim Datei As New IO.FileStream(Dateiname, IO.FileMode.Open, IO.FileAccess.Read)
            Dim ReadFromDisc As New IO.StreamReader(Datei)      ' Reader-Objekt anlegen
            Do
                If ReadFromDisc.ReadLine = "$" Then          'Start eines neuen Datensatzes
                    ' The first record creates a one-element array, and each later record grows it
                    ' by one. Three records give upper bounds 0, 1 and 2, one per record in file
                    ' order.
                    If IsNothing(Statistik) Then
                        ReDim Statistik(0)
                        Statistik(0).AnzRichtige = CType(ReadFromDisc.ReadLine, Integer)
                        Statistik(0).AnzFalsche = CType(ReadFromDisc.ReadLine, Integer)
                    Else
                        ReDim Preserve Statistik(UBound(Statistik) + 1)
                        Statistik(UBound(Statistik)).AnzRichtige = CType(ReadFromDisc.ReadLine, Integer)
                        Statistik(UBound(Statistik)).AnzFalsche = CType(ReadFromDisc.ReadLine, Integer)
                    End If
                ElseIf ReadFromDisc.ReadLine = "" Then       'Ende der Datei
                    Exit Do
                End If
            Loop
            ReadFromDisc.Close()
        Catch NoFileFound As IO.FileNotFoundException
            ' Es gibt noch keine Datei -> keine Einträge abgespeichert
        End Try
    End Sub

    Public Sub Write_Statistik()

        Dim Dateiname As String
        If Optionen.Woerterb = "Se_De" Then
            Dateiname = "Source\Statistik_SeDe.txt"
        Else
            Dateiname = "Source\Statistik_DeSe.txt"
        End If
        Dim Datei As New IO.FileStream(Dateiname, IO.FileMode.Create, IO.FileAccess.Write)
        Dim WriteToDisc As New IO.StreamWriter(Datei)           ' Writer-Objekt anlegen
        Dim iCount As Integer
        ' If Statistik is Nothing, the file is still created but left empty.
        If Not IsNothing(Statistik) Then
            For iCount = 0 To UBound(Statistik)
                WriteToDisc.WriteLine("$")
                ' WriteLine writes the integer as decimal text, which the CType in Read_Statistik
                ' converts back.
                WriteToDisc.WriteLine(Statistik(iCount).AnzRichtige)
                WriteToDisc.WriteLine(Statistik(iCount).AnzFalsche)
            Next
        End If
        WriteToDisc.Close()
    End Sub
    '#######################################################################################

    Public CurTxtBox As String              ' Welche TextBox ist ausgewählt (TextChanged Event)
    Public MasterVersion As Boolean = False
    ''' <summary>
    ''' Suche_Begriff takes a ByRef parameter with this same name, so inside that routine the
    ''' parameter hides this field. The field changes only when it is passed as that argument.
    ''' </summary>
    Public SuchIndex As Integer = 0               ' Suchindex des Wortes

End Module
