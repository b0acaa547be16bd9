Module mdlSuche
    '# Suche_Begriff ... # #############################################################
    ' Sucht im Wörterbuch den Suchbegriff:
    ' Velarregel beachten:
    ' - ist das erste Zeichen "*", dann alle Einträge berücksichtigen die Suchbegriffe
    '   enthalten, müssen aber nicht unbedingt mit diesm anfangen.
    '   Bsp: Suchbegriff = "*Lust"
    '   Suchtreffer = Bildlust, lustlos, Lust, Mienenlust, schlaflust, ....
    ' - ist das letzte Zeichen "*", dann alle Einträge berücksichtigen, die genau mit dem 
    '   Suchbegriff anfangen, können aber irgendwelche Endungen besitzen.
    '   Bsp: Suchbegriff = "Hart*"
    '   Suchtreffer = Hartgeld, Hartgeldschrank, Hartgummi, hartherzig, Hartholz, ....
    '   Die dann üblichen, veränderten Endungen sind als eigenst. Eintrag enthalten !
    Public Sub Suche_Begriff(ByVal Suchbegriff As String, ByRef SuchIndex As Integer, ByRef ErgebnisFound As Boolean)

        ' Scans ViewWB from SuchIndex onward and stops at the first row whose keywords match.
        ' SuchIndex then points at that row, so the next search must start at SuchIndex + 1.
        ' Without a match SuchIndex ends at ViewWB.Count and ErgebnisFound is False, also when
        ' SuchIndex already starts there.
        Dim iCount As Integer
        Dim iCurArrInd As Integer              ' Wortarray-Index
        Dim Wortarray() As String              ' Bildet die Stichwörter als Array ab
        ErgebnisFound = False

        ' ab aktuellem SuchIndex durchsuchen 
        While SuchIndex <= ViewWB.Count - 1    ' -1 da bei 0 angefangen wird zu zählen 
            iCount = 1                         ' durchsuchtes Wort der Stichwortspalte
            iCurArrInd = 0                     ' Kopieren nach Wortarray 
            ReDim Wortarray(0)
            ' Splits the keyword column at each comma and skips the one character after it, so the
            ' separator is ", ". For example, "Lust, lustlos" gives {"Lust", "lustlos"}.
            Do While iCount <= Len(CStr(ViewWB.Item(SuchIndex).Item(1)))
                If Mid(CStr(ViewWB.Item(SuchIndex).Item(1)), iCount, 1) <> "," Then
                    Wortarray(iCurArrInd) &= Mid(CStr(ViewWB.Item(SuchIndex).Item(1)), iCount, 1)
                    iCount += 1
                Else
                    iCurArrInd += 1
                    iCount += 2
                    ReDim Preserve Wortarray(iCurArrInd)
                End If
            Loop

            ' Vergleiche jedes einzelne Wort der Stichwörter mit Suchbegriff
            ErgebnisFound = False
            ' Suchbegriff = "*du* -> Treffer, wenn Suchbegriff in Stichw. enthalten  
            If Mid(Suchbegriff, 1, 1) = "*" And Mid(Suchbegriff, Len(Suchbegriff), 1) = "*" Then
                ' With both wildcards the whole keyword column is searched with a binary InStr, so
                ' a match can span the ", " between two keywords.
                If InStr(CStr(ViewWB.Item(SuchIndex).Item(1)), Mid(Suchbegriff, 2, Len(Suchbegriff) - 2), CompareMethod.Binary) > 0 Then
                    ErgebnisFound = True
                    Exit Sub
                End If
                ' Suchbegriff = "*du" -> Ergebnis == ENDE Suchbegriff  
            ElseIf Mid(Suchbegriff, 1, 1) = "*" Then
                For iCount = 0 To UBound(Wortarray)
                    ' The length check keeps the start position from dropping below 1. Example:
                    ' "*du" (length 3) against "Radu" (length 4) compares from position 4 - 1 = 3,
                    ' which is "du".
                    If Len(Wortarray(iCount)) >= Len(Suchbegriff) - 1 Then
                        If Mid(Suchbegriff, 2, Len(Suchbegriff) - 1) = Mid(Wortarray(iCount), Len(Wortarray(iCount)) - (Len(Suchbegriff) - 2)) Then
                            ErgebnisFound = True
                            Exit For
                        End If
                    End If
                Next
                If ErgebnisFound = True Then Exit Sub
                ' Suchbegriff = "du*" -> Ergebnis == Anfang Suchbegriff  
            ElseIf Mid(Suchbegriff, Len(Suchbegriff), 1) = "*" Then
                For iCount = 0 To UBound(Wortarray)
                    ' Example: "Hart*" (length 5) compares the first 4 characters of each keyword
                    ' with "Hart".
                    If Len(Wortarray(iCount)) >= Len(Suchbegriff) - 1 Then
                        If Mid(Suchbegriff, 1, Len(Suchbegriff) - 1) = Mid(Wortarray(iCount), 1, Len(Suchbegriff) - 1) Then
                            ErgebnisFound = True
                            Exit For
                        End If
                    End If
                Next
                If ErgebnisFound = True Then Exit Sub
                ' Suchbegriff = "du" -> Ergebnis == Suchbegriff  
            Else
                ' Without a wildcard, a keyword must equal the whole term.
                For iCount = 0 To UBound(Wortarray)
                    If Suchbegriff = Wortarray(iCount) Then
                        ErgebnisFound = True
                        Exit For
                    End If
                Next
                If ErgebnisFound = True Then Exit Sub
            End If
            SuchIndex += 1
        End While
    End Sub
    '# Bestimme_Wortart ... # #########################################################
    ' Ist Funktion die die Wortart eines Eintrages als Text zurückliefert
    Public Function Bestimme_Wortart(ByVal Index As Integer) As String

        ' Both branches read the Schwedisch column when the table was loaded in the direction
        ' given by Optionen.Woerterb: column 0 for Se_De, column 2 otherwise. Column 1 holds the
        ' keywords either way.
        Dim Wort, Stichwort As String
        If Optionen.Woerterb = "Se_De" Then
            Wort = CStr(ViewWB.Item(Index).Item(0))
            Stichwort = CStr(ViewWB.Item(Index).Item(1))
        Else
            Wort = CStr(ViewWB.Item(Index).Item(2))
            Stichwort = CStr(ViewWB.Item(Index).Item(1))
        End If
        ' The order of the tests decides the result. An entry matching both a noun and a verb
        ' ending is returned as Substantiv. An entry without ";" but with several keywords is
        ' classed as Adjektiv before any ending is checked.
        If InStr(Wort, ";", CompareMethod.Binary) = 0 And InStr(Stichwort, ",", CompareMethod.Binary) > 0 Then
            Return "Adjektiv"
        ElseIf InStr(Wort, "; -en", CompareMethod.Binary) > 0 Or InStr(Wort, "; -nen", CompareMethod.Binary) > 0 Or _
               InStr(Wort, "; -et", CompareMethod.Binary) > 0 Or InStr(Wort, "; -or", CompareMethod.Binary) > 0 Or _
               InStr(Wort, "; -ern", CompareMethod.Binary) > 0 Or InStr(Wort, "; -n", CompareMethod.Binary) > 0 Then
            Return "Substantiv"
        ElseIf InStr(Wort, "a; -r", CompareMethod.Binary) > 0 Or InStr(Wort, "|a; -er", CompareMethod.Binary) > 0 Then
            Return "Verb"
        Else
            Return "Sonstiges"
        End If
    End Function

    '#######################################################################################
    '# Suche_Aehnliches Wort ... #######################################################
    Public Sub Suche_Aehnliches_Wort(ByVal IndexWort As Integer, ByRef IndexAehnWort As Integer, ByRef AehnlWortFound As Boolean)

        ' Tries prefixes of column 0, starting with 3 characters and dropping one after each
        ' failed search. iCount = 0 ends with no result. Example: "Hartgeld" gives "Har*", then
        ' "Ha*", then "H*".
        Dim iCount As Integer = 3
        Dim Start As Integer = IndexAehnWort
        Dim Abfrage As String
        Dim Ergebnis As Boolean
        AehnlWortFound = False

        Do
            If iCount = 0 Then                      ' Wort ist nicht in WB gefunden wurden
                AehnlWortFound = False
                Exit Do
            End If
            ' A word shorter than iCount skips that prefix length, so a two-letter word is first
            ' tried with both letters.
            If Len(ViewWB.Item(IndexWort).Item(0)) >= iCount Then
                Abfrage = Mid(CStr(ViewWB.Item(IndexWort).Item(0)), 1, iCount) & "*"
                Do
                    ' The prefix comes from column 0 but is matched against the keywords of column
                    ' 1. Each prefix is searched from IndexAehnWort as the caller set it.
                    Suche_Begriff(Abfrage, IndexAehnWort, Ergebnis)  ' Such ab, Ergebnis == false -> auch das vorhergehende nicht
                    If Ergebnis = True Then                          ' Wort wurde gefunden
                        ' Bestimme und Vergleiche, ob Wortart dieselbe, so diesen Eintrag anzeigen
                        If Bestimme_Wortart(IndexWort) = Bestimme_Wortart(IndexAehnWort) And IndexWort <> IndexAehnWort Then
                            AehnlWortFound = True
                            Exit Do
                        Else
                            IndexAehnWort += 1
                        End If
                    Else
                        AehnlWortFound = False
                        iCount -= 1         ' Suche mit veringerter Buchstabenanzahl starten
                        IndexAehnWort = Start
                        Exit Do
                    End If
                Loop
                If AehnlWortFound = True Then Exit Do   ' Wort ist gefunden worden, nicht weitersuchen
            Else
                iCount -= 1
            End If
        Loop
    End Sub
End Module
