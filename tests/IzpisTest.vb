''' <summary>
''' Izpis on each printing form, printed to the PDF printer stand-in (stubs/printer.sh). Mono draws
''' about 100/72 larger than asked, so the tests compare counts and spacing, not places on the page.
''' </summary>
Public Class IzpisTest
    Inherits PrviZagon

    ''' <summary>Sets the margins, label size and grid on a printing form.</summary>
    Private Sub Mreza(f As Form, vodoravno As String, navpicno As String)
        For Each polje In {"Levo=0,5", "Zgoraj=0,5", "Sirina=6", "Visina=4", "StNalV=" & vodoravno, "StNalN=" & navpicno}
            f.Controls(polje.Split("="c)(0)).Text = polje.Split("="c)(1)
        Next
    End Sub

    <Fact>
    Public Sub Izpis_natisne_mrezo_nalepk_v_gramih_brez_izklopljenih_polj()
        Dim f = Odpri(Of izpis)(z.Velike)
        Mreza(f, "2", "3")
        f.LotP.Checked = False
        Dim besede = Natisni(f.Izpis)
        Dim teza = besede.Where(Function(b) b.Item1 = "900").ToList()
        Assert.Equal(6, teza.Count)
        Assert.Equal(6, besede.Where(Function(b) b.Item1 = "g").Count())
        Assert.DoesNotContain(besede, Function(b) b.Item1 = "12345")
        ' Two columns 6 cm apart and three rows 4 cm apart.
        Dim x = teza.Select(Function(b) Math.Round(b.Item2)).Distinct().OrderBy(Function(v) v).ToList()
        Dim y = teza.Select(Function(b) Math.Round(b.Item3)).Distinct().OrderBy(Function(v) v).ToList()
        Assert.Equal(2, x.Count)
        Assert.Equal(3, y.Count)
        Assert.InRange((x(1) - x(0)) / (y(1) - y(0)), 1.45, 1.55)
        ' Izpis saves first.
        Assert.Equal({"0,5", "3", "2"}, {Vrednosti(1)(9), Vrednosti(1)(12), Vrednosti(1)(13)})
    End Sub

    <Fact>
    Public Sub Izpis_obesank_natisne_teze_v_gramih()
        Dim o = Odpri(Of izpisO)(z.Obesanke)
        Mreza(o, "2", "2")
        o.Teza.Text = "450"
        Dim besede = Natisni(o.Izpis)
        Assert.Equal(4, besede.Where(Function(b) b.Item1 = "450").Count())
        Assert.Equal(4, besede.Where(Function(b) b.Item1 = "g").Count())
        Assert.Equal(4, besede.Where(Function(b) b.Item1 = "12345").Count())
    End Sub

    <Fact>
    Public Sub Izpis_medice_natisne_alkohol_in_kolicino_z_enoto()
        Dim mp = Odpri(Of izpisMP)(z.Liker)
        Mreza(mp, "1", "2")
        mp.Vrsta.Text = "l"
        mp.Teza.Text = "0,75"
        mp.LotP.Checked = False
        Dim besede = Natisni(mp.Izpis).Select(Function(b) b.Item1).ToList()
        Assert.Equal(2, besede.Where(Function(b) b = "vol.").Count())
        Assert.Equal(2, besede.Where(Function(b) b = "0,75").Count())
        Assert.Equal(2, besede.Where(Function(b) b = "l").Count())
        Assert.Equal(2, besede.Where(Function(b) b = "suhi").Count())
        Assert.DoesNotContain("12345", besede)
    End Sub
End Class
