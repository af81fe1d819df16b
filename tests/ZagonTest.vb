''' <summary>The start window: first and later starts, the five layout buttons, help and Zapri.</summary>
Public Class ZagonTest
    Inherits PrviZagon

    <Fact>
    Public Sub Prvi_zagon_zapise_pet_datotek_s_privzetimi_vrednostmi()
        ' The PrviZagon constructor deletes all five files first, so they exist here only because
        ' this start wrote them.
        For n = 1 To 5
            Dim v = Vrednosti(n)
            Assert.Equal(67, v.Length)
            Assert.Equal(CStr(n), v(54))
        Next
        ' Indexes 8 to 13 of podatki1.txt hold six layout values as text with decimal commas.
        Assert.Equal({"0,6", "0,9", "7,01", "9,6", "4", "2"}, Vrednosti(1).Skip(8).Take(6))
        Assert.Equal("cvetlični", Vrednosti(3)(61))
        Assert.Equal("suhi", Vrednosti(5)(0))
    End Sub

    <Fact>
    Public Sub Poznejsi_zagon_prebere_datoteke_in_jih_ne_prepise()
        ' The fifth line of podatki5.txt is changed. Pocisti(False) keeps the files, so Zazeni
        ' takes the later-start path.
        Zamenjaj(5, 4, "Čebelarstvo Kranjc")
        Pocisti(False)
        Zazeni()
        ' podatki5.txt is read last, so its values stay in the shared fields.
        Assert.Equal("Čebelarstvo Kranjc", tmpNaziv)
        Assert.Equal("Čebelarstvo Kranjc", Vrednosti(5)(4))
    End Sub

    <Fact>
    Public Sub Beri_dopolni_skupino_Vrsta1_po_tipu_nalepke()
        For n = 1 To 3
            ' Cutting files 1 to 3 to 61 lines drops the six-line Vrsta1 group at indexes 61 to
            ' 66, which the read must then fill in.
            File.WriteAllLines(Mapa & "podatki" & n & ".txt", File.ReadAllLines(Mapa & "podatki" & n & ".txt").Take(61))
        Next
        Dim srednje = Odpri(Of izpis)(z.Srednje)
        ' Type 2 is filled with cvetlični at 4,1 by 2,8, size 18, switched on.
        Assert.Equal({"cvetlični", "4,1", "2,8", "18"}, {srednje.Vrsta1.Text, srednje.Vrsta1L.Text, srednje.Vrsta1V.Text, srednje.Vrsta1Vel.Text})
        Assert.True(srednje.Vrsta1P.Checked)
        srednje.Dispose()
        Dim male = Odpri(Of izpis)(z.Male)
        Assert.Equal({"cvetlični", "4,4", "2,25"}, {male.Vrsta1.Text, male.Vrsta1L.Text, male.Vrsta1V.Text})
        male.Dispose()
        Dim velike = Odpri(Of izpis)(z.Velike)
        ' Type 1 gets the generic group: text "0", position 1, size 12, switched off.
        Assert.Equal({"0", "1", "12"}, {velike.Vrsta1.Text, velike.Vrsta1L.Text, velike.Vrsta1Vel.Text})
        Assert.False(velike.Vrsta1P.Checked)
        velike.Dispose()
        ' A stored size of "0" brings the generic group back, even on type 2.
        File.AppendAllLines(Mapa & "podatki2.txt", {"""rumeni""", """3""", """3""", "#TRUE#", """Arial""", """0"""})
        srednje = Odpri(Of izpis)(z.Srednje)
        ' Every field of the appended group is replaced, Arial included, so a stored size of 0
        ' discards the whole group.
        Assert.Equal({"0", "1", "1", "Times New Roman", "12"},
                     {srednje.Vrsta1.Text, srednje.Vrsta1L.Text, srednje.Vrsta1V.Text, srednje.Vrsta1Pis.Text, srednje.Vrsta1Vel.Text})
    End Sub

    <Theory>
    <InlineData("Velike", 1, GetType(izpis))>
    <InlineData("Srednje", 2, GetType(izpis))>
    <InlineData("Male", 3, GetType(izpis))>
    <InlineData("Obesanke", 4, GetType(izpisO))>
    <InlineData("Liker", 5, GetType(izpisMP))>
    Public Sub Gumb_odpre_obrazec_s_svojo_datoteko(gumb As String, n As Integer, obrazec As Type)
        Zamenjaj(n, 1, "LOT" & n)
        ' z.Controls(gumb) finds the button by name, so each InlineData name must match a start
        ' window button.
        Dim f = Odpri(Of Form)(z.Controls(gumb))
        Assert.IsType(obrazec, f)
        Assert.False(z.Visible)
        Assert.Equal("LOT" & n, f.Controls("Lot").Text)
        Assert.Equal(CStr(n), tmpTipNalepke)
        ' Vrsta1 is visible on types 2 and 3 and hidden on type 1.
        If n <= 3 Then Assert.Equal(n <> 1, f.Controls("Vrsta1").Visible)
    End Sub

    <Fact>
    Public Sub Pomoc_pokaze_sliko_in_Zapri_vrne_zacetno_okno()
        Dim p = Odpri(Of Pomoc)(z.Pomoc)
        Assert.False(z.Visible)
        Assert.NotNull(p.PictureBox1.Image)
        Assert.Contains("Dimenzije nalepke", p.Label1.Text)
        p.Zapri.PerformClick()
        Assert.True(p.IsDisposed)
        Assert.True(z.Visible)
    End Sub

    <Fact>
    Public Sub Zapri_na_zacetnem_oknu_konca_program()
        ' Pocisti clears the default Zagon instance and the files, so Main makes a full first
        ' start.
        Pocisti()
        Dim zaprto = False
        Dim ura As New Timer With {.Interval = 300}
        AddHandler ura.Tick,
            Sub()
                Dim okno = Application.OpenForms.OfType(Of Zagon)().FirstOrDefault(Function(f) f.Visible)
                If okno Is Nothing Then Return
                ura.Stop()
                zaprto = True
                okno.Zapri.PerformClick()
            End Sub
        ura.Start()
        ' Main returns only when the program ends, so the timer clicking Zapri on the visible
        ' start window is what lets the test go on.
        IzpisNalepk.My.MyApplication.Main({})
        ura.Dispose()
        Assert.True(zaprto)
        Assert.True(File.Exists(Mapa & "podatki5.txt"))
    End Sub
End Class
