''' <summary>
''' Starts the main window and answers its advert with a wrong registration code. The error message
''' box must appear and the advert must stay open. Continuing the trial then leaves the full version
''' off and the main window shown.
''' </summary>
Public Class WerbungTests
    Inherits ProgrammTest

    <Fact>
    Sub FalscherCode_ZeigtDieFehlermeldungUndBleibtInDerTestversion()
        Dim Haupt As New frmHaupt
        Dim Meldung As String = Nothing
        Modal(AddressOf Haupt.Show, Function(f) TypeOf f Is frmAdvertise,
              Sub(f)
                  Dim Adv As frmAdvertise = DirectCast(f, frmAdvertise)
                  ' The two button texts are sorted first, so the test doesn't depend on which
                  ' button carries which offer.
                  Assert.Equal(New String() {"Testversion weiternutzen", "Vollversion kaufen (3,49 €)"}, New String() {Adv.cmdAdvert1.Text, Adv.cmdAdvert2.Text}.OrderBy(Function(s) s).ToArray())
                  Adv.txtAnmeldung.Text = "1234-falsch"
                  Modal(AddressOf Adv.cmdAnmeldung.PerformClick, AddressOf IstMeldung,
                        Sub(m)
                            Meldung = Meldungstext(m)
                            Knopf(m, "OK").PerformClick()
                        End Sub)
                  Assert.True(Adv.Visible)
                  Knopf(f, "Testversion weiternutzen").PerformClick()
              End Sub)
        Assert.StartsWith("Der von Ihnen eingegebene Code ist nicht richtig.", Meldung)
        Assert.False(Optionen.VollVersion)
        Assert.True(Haupt.Visible)
    End Sub

End Class
