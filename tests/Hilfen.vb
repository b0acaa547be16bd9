Imports System.Drawing
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: a scratch working folder with the shipped Source\ files, the program's start,
''' and answers to the modal windows that it opens.
''' </summary>
Module Hilfen

    ''' <summary>
    ''' Makes a new scratch folder, copies the Source\ files from the test output into it and makes
    ''' it the working directory, as the program is started from its output folder.
    ''' </summary>
    Function Arbeitsordner_Anlegen() As String
        Dim Ziel As String = Path.Combine(Path.GetTempPath(), "wb40-" & Guid.NewGuid().ToString("N"))
        Dim Quelle As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Source")
        For Each Datei As String In Directory.GetFiles(Quelle, "*", SearchOption.AllDirectories)
            Dim Neu As String = Path.Combine(Ziel, "Source", Datei.Substring(Quelle.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(Neu))
            File.Copy(Datei, Neu)
        Next
        Environment.CurrentDirectory = Ziel
        Return Ziel
    End Function

    ''' <summary>What became of an answer that Antworte prepared.</summary>
    Class Antwort
        Public Gefunden As Boolean
        Public Fehler As Exception
        Public Uhr As New Timer With {.Interval = 50}
    End Class

    ''' <summary>
    ''' Prepares the answer to a window that is yet to open: a timer on this thread finds the first
    ''' open form for which Passt is true and runs Aktion on it, so it reaches a modal window while
    ''' its loop runs. An exception in Aktion is kept and closes that form.
    ''' </summary>
    Function Antworte(ByVal Passt As Func(Of Form, Boolean), ByVal Aktion As Action(Of Form)) As Antwort
        Dim a As New Antwort
        AddHandler a.Uhr.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Visible AndAlso Passt(f) Then
                                           a.Uhr.Stop()
                                           a.Gefunden = True
                                           Try
                                               Aktion(f)
                                           Catch ex As Exception
                                               a.Fehler = ex
                                               f.Close()
                                           End Try
                                           Exit For
                                       End If
                                   Next
                               End Sub
        a.Uhr.Start()
        Return a
    End Function

    ''' <summary>Stops the answer's timer, throws what its action threw and tells whether it ran.</summary>
    Function Beantwortet(ByVal a As Antwort) As Boolean
        a.Uhr.Dispose()
        If a.Fehler IsNot Nothing Then Throw New Exception("Fehler im Dialog", a.Fehler)
        Return a.Gefunden
    End Function

    ''' <summary>Runs Oeffnen, which shows a modal window, and answers that window.</summary>
    Sub Modal(ByVal Oeffnen As Action, ByVal Passt As Func(Of Form, Boolean), ByVal Aktion As Action(Of Form))
        Dim a As Antwort = Antworte(Passt, Aktion)
        Oeffnen()
        Assert.True(Beantwortet(a), "Der erwartete Dialog wurde nicht gezeigt.")
    End Sub

    ''' <summary>The button of a form, or of a message box, that shows the given text.</summary>
    Function Knopf(ByVal f As Form, ByVal Text As String) As Button
        Return f.Controls.OfType(Of Button)().First(Function(b) b.Text = Text)
    End Function

    Function IstMeldung(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>The text of a message box (Mono's MessageBoxForm keeps it in a private field).</summary>
    Function Meldungstext(ByVal f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>The control of c that holds the keyboard focus, or Nothing.</summary>
    Function Fokus(ByVal c As Control) As Control
        If c.Focused Then Return c
        Return c.Controls.Cast(Of Control)().Select(Function(k) Fokus(k)).FirstOrDefault(Function(k) k IsNot Nothing)
    End Function

    ''' <summary>Types Text into a window: each character reaches the control that holds the focus then.</summary>
    Sub Tippen(ByVal f As Form, ByVal Text As String)
        For Each Zeichen As Char In Text
            Dim Ziel As Control = Fokus(f)
            Dim m As Message = Message.Create(Ziel.Handle, &H102, New IntPtr(AscW(Zeichen)), IntPtr.Zero) 'WM_CHAR
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ziel, New Object() {m})
        Next
    End Sub

    ''' <summary>
    ''' What the screen shows of a control, in a rectangle of its client coordinates (a negative Y
    ''' reaches above the client area).
    ''' </summary>
    Function Bildschirm(ByVal c As Control, ByVal Bereich As Rectangle) As Bitmap
        Application.DoEvents()
        Dim Bild As New Bitmap(Bereich.Width, Bereich.Height)
        Using g As Graphics = Graphics.FromImage(Bild)
            g.CopyFromScreen(c.PointToScreen(Bereich.Location), Point.Empty, Bereich.Size)
        End Using
        Return Bild
    End Function

    ''' <summary>The pixels of a picture for which Passt is true.</summary>
    Function Punkte(ByVal Bild As Bitmap, ByVal Passt As Func(Of Color, Boolean)) As Integer
        Dim Anzahl As Integer = 0
        For x As Integer = 0 To Bild.Width - 1
            For y As Integer = 0 To Bild.Height - 1
                If Passt(Bild.GetPixel(x, y)) Then Anzahl += 1
            Next
        Next
        Return Anzahl
    End Function

    ''' <summary>Black, as text is drawn.</summary>
    Function Schwarz(ByVal c As Color) As Boolean
        Return c.R < 60 And c.G < 60 And c.B < 60
    End Function

    ''' <summary>
    ''' Starts the program as Main does, with a new frmHaupt, and keeps using the trial in the
    ''' advert that its Load shows.
    ''' </summary>
    Function Starte() As frmHaupt
        Dim Haupt As New frmHaupt
        Modal(AddressOf Haupt.Show, Function(f) TypeOf f Is frmAdvertise, Sub(f) Knopf(f, "Testversion weiternutzen").PerformClick())
        Return Haupt
    End Function

End Module

''' <summary>
''' Each test starts as a new run of the program would: in its own scratch folder, with the
''' module state of a fresh process. Afterwards its windows are closed and the folder removed.
''' </summary>
Public MustInherit Class ProgrammTest
    Implements IDisposable

    Protected ReadOnly Ordner As String = Arbeitsordner_Anlegen()

    Public Sub New()
        WordCounter = 0
        SuchIndex = 0
        Erase Statistik
    End Sub

    Protected Function Datei(ByVal Name As String) As String
        Return Path.Combine(Ordner, "Source", Name)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        MasterVersion = False
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Ordner, True)
    End Sub

End Class
