''' <summary>Editing on the printing forms: the checks behind each field, Shrani and Zapri.</summary>
Public Class UrejanjeTest
    Inherits PrviZagon

    <Fact>
    Public Sub Spremenjeno_polje_postane_modro_in_oznaci_spremembo()
        Dim f = Odpri(Of izpis)(z.Velike)
        f.Levo.Text = "1.5"
        ' Sprozi calls OnValidated directly, so the form's Validated handler runs without any
        ' focus change. The asserts expect the point in 1.5 to be turned into a decimal comma, the
        ' box to turn blue and the shared flag to be raised.
        Sprozi(f.Levo, "Validated")
        Assert.Equal("1,5", f.Levo.Text)
        Assert.Equal(Color.Blue, f.Levo.ForeColor)
        ' The PrviZagon constructor runs Pocisti, which sets tmpSprememba to "0", so "1" here can
        ' only come from this edit.
        Assert.Equal("1", tmpSprememba)
    End Sub

    <Fact>
    Public Sub Izbira_v_seznamu_oznaci_spremembo()
        Dim mp = Odpri(Of izpisMP)(z.Liker)
        ' The flag is checked before any selection, so just opening the form must leave it at "0".
        Assert.Equal("0", tmpSprememba)
        mp.Datum.SelectedItem = "sladki"
        Assert.Equal(Color.Blue, mp.Datum.ForeColor)
        Assert.Equal("1", tmpSprememba)
        ' Picking "suhi" again gives black. A first start writes "suhi" as the first line of
        ' podatki5.txt.
        mp.Datum.SelectedItem = "suhi"
        Assert.Equal(Color.Black, mp.Datum.ForeColor)
    End Sub

    <Fact>
    Public Sub Napacno_stevilo_postane_rdece_s_sporocilom()
        Dim f = Odpri(Of izpis)(z.Velike)
        ' Hidden, so the handler's Focus() cannot start a new round of focus events under the test.
        f.Hide()
        f.Levo.Text = "ab"
        ' Odgovori answers each box with OK and returns the texts, so exactly one message is
        ' expected. tmpSprememba staying "0" shows that a refused value is not counted as a
        ' change.
        Assert.Equal({"V polju Levo je dovoljen vpis številk"}, Odgovori("OK", Sub() Sprozi(f.Levo, "LostFocus")))
        Assert.Equal(Color.Red, f.Levo.ForeColor)
        Assert.Equal("0", tmpSprememba)
        ' izpisO looks the box up as "alkV"; an empty box counts as no number.
        Dim o = Odpri(Of izpisO)(z.Obesanke)
        o.Hide()
        o.AlkV.Text = " "
        Assert.Equal({"V polju AlkV je dovoljen vpis številk"}, Odgovori("OK", Sub() Sprozi(o.AlkV, "LostFocus")))
        Assert.Equal(Color.Red, o.AlkV.ForeColor)
        Dim mp = Odpri(Of izpisMP)(z.Liker)
        mp.Alk.Text = "x"
        ' On izpisMP the Alk check runs from Validated rather than LostFocus, and its message is
        ' worded differently.
        Assert.Equal({"V polje alkohol je dovoljen vpis številk"}, Odgovori("OK", Sub() Sprozi(mp.Alk, "Validated")))
        Assert.Equal(Color.Red, mp.Alk.ForeColor)
    End Sub

    <Fact>
    Public Sub Velikost_le_s_seznama()
        Dim f = Odpri(Of izpis)(z.Velike)
        ' Setting Text runs the size check at once. "11" is refused with one box and the text
        ' becomes "10", while "9" passes with no box.
        Assert.Single(Odgovori("OK", Sub() f.NazivVel.Text = "11"))
        Assert.Equal("10", f.NazivVel.Text)
        Assert.Empty(Odgovori("OK", Sub() f.NazivVel.Text = "9"))
        Assert.Equal("9", f.NazivVel.Text)
        Dim o = Odpri(Of izpisO)(z.Obesanke)
        ' On izpisO a size of 12 is accepted for Lot but refused for Telefon, which falls back to
        ' "9".
        Assert.Empty(Odgovori("OK", Sub() o.LotVel.Text = "12"))
        Assert.Single(Odgovori("OK", Sub() o.TelefonVel.Text = "12"))
        Assert.Equal("9", o.TelefonVel.Text)
        Dim mp = Odpri(Of izpisMP)(z.Liker)
        ' A refused 7 falls back to "18" here, so the fallback depends on the form and the field.
        Assert.Single(Odgovori("OK", Sub() mp.DatumVel.Text = "7"))
        Assert.Equal("18", mp.DatumVel.Text)
    End Sub

    <Fact>
    Public Sub Zavrnjena_velikost_Vrsta1_se_vrne_na_svojo_vrednost()
        Dim f = Odpri(Of izpis)(z.Srednje)
        ' Both boxes refuse 7, but VrstaVel falls back to 9 and Vrsta1Vel to 18, so each keeps its
        ' own value.
        Assert.Single(Odgovori("OK", Sub() f.VrstaVel.Text = "7"))
        Assert.Single(Odgovori("OK", Sub() f.Vrsta1Vel.Text = "7"))
        Assert.Equal("9", f.VrstaVel.Text)
        Assert.Equal("18", f.Vrsta1Vel.Text)
    End Sub

    <Fact>
    Public Sub Stevilo_nalepk_le_celo_stevilo()
        Dim f = Odpri(Of izpis)(z.Velike)
        f.Hide()
        f.StNalN.Text = "2.5"
        ' The fraction is refused with one box and red text, yet the point has still been turned
        ' into a comma.
        Assert.Single(Odgovori("OK", Sub() Sprozi(f.StNalN, "LostFocus")))
        Assert.Equal("2,5", f.StNalN.Text)
        Assert.Equal(Color.Red, f.StNalN.ForeColor)
        Dim mp = Odpri(Of izpisMP)(z.Liker)
        mp.Hide()
        mp.StNalV.Text = "3"
        Assert.Empty(Odgovori("OK", Sub() Sprozi(mp.StNalV, "Validated")))
        Assert.Equal(Color.Blue, mp.StNalV.ForeColor)
        mp.StNalV.Text = "3,0"
        ' "3,0" equals a whole number but is still refused, while the plain "3" above was accepted
        ' and turned blue.
        Assert.Single(Odgovori("OK", Sub() Sprozi(mp.StNalV, "Validated")))
        Assert.Equal(Color.Red, mp.StNalV.ForeColor)
    End Sub

    <Fact>
    Public Sub Datum_pred_danasnjim_je_zavrnjen()
        Dim f = Odpri(Of izpis)(z.Velike)
        f.Hide()
        f.Datum.Value = Today.AddDays(-1)
        ' Mono's DateTimePicker may raise LostFocus once more while the box opens.
        Assert.Equal({"Datum ne sme biti manjši od današnjega dne. V primeru težav vpišite datum ročno."},
                     Odgovori("OK", Sub() Sprozi(f.Datum, "LostFocus")).Distinct())
        Assert.Equal(Color.Red, f.Datum.ForeColor)
        ' Today itself is accepted, so the limit includes the current day, and the box turns blue
        ' as a change.
        f.Datum.Value = Today
        Assert.Empty(Odgovori("OK", Sub() Sprozi(f.Datum, "LostFocus")))
        Assert.Equal(Color.Blue, f.Datum.ForeColor)
    End Sub

    <Fact>
    Public Sub Enter_se_premakne_naprej_kot_Tab()
        ' SendKeys goes to the active window, which a window manager sets (.ci/run starts one), and
        ' the Tab it sends is handled by the message loop, so the key press runs inside one.
        Dim mp = Odpri(Of izpisMP)(z.Liker)
        mp.Activate()
        mp.Datum.Focus()
        Dim aktivno As Control = Nothing
        Dim korak = 0
        Dim ura As New Timer With {.Interval = 300}
        AddHandler ura.Tick,
            Sub()
                korak += 1
                ' The key press is raised on the second tick, once Application.Run has its loop
                ' running. The later ticks give the resulting Tab time to be handled before
                ' ActiveControl is read.
                If korak = 2 Then Sprozi(mp.Datum, "KeyPress", New KeyPressEventArgs(ChrW(13)))
                If korak < 4 Then Return
                ura.Dispose()
                aktivno = mp.ActiveControl
                ' ExitThread ends the Application.Run below, so the test continues after it.
                Application.ExitThread()
            End Sub
        ura.Start()
        Application.Run()
        ' Enter on Datum must leave focus on Lot.
        Assert.Same(mp.Lot, aktivno)
    End Sub

    <Fact>
    Public Sub Shrani_zapise_obrazec_v_njegovo_datoteko()
        Dim o = Odpri(Of izpisO)(z.Obesanke)
        o.Lot.Text = "Z-77"
        ' Shrani on izpisO writes podatki4.txt: still 67 lines, Lot at index 1 and the type number
        ' 4 at index 54.
        o.Shrani.PerformClick()
        Dim v = Vrednosti(4)
        Assert.Equal(67, v.Length)
        Assert.Equal({"Z-77", "4"}, {v(1), v(54)})
        ' Pocisti(False) closes every form but keeps the files, so the reopened form reads the
        ' saved Lot back.
        Pocisti(False)
        Assert.Equal("Z-77", Odpri(Of izpisO)(Zazeni().Obesanke).Lot.Text)
    End Sub

    <Fact>
    Public Sub Zapri_vprasa_za_shranjevanje_le_ob_spremembi()
        Const Vprasanje = "Podatki, označeni z modro, so se spremenili! Ali shranim spremembe?"
        Dim f = Odpri(Of izpis)(z.Velike)
        f.Lot.Text = "L-1"
        Sprozi(f.Lot, "Validated")
        ' The Validated edit raised the flag, so Zapri asks once. OK saves, closes the form and
        ' shows the start window.
        Assert.Equal({Vprasanje}, Odgovori("OK", AddressOf f.Zapri.PerformClick))
        Assert.True(f.IsDisposed)
        Assert.True(z.Visible)
        Assert.Equal("L-1", Vrednosti(1)(1))
        Dim o = Odpri(Of izpisO)(z.Obesanke)
        o.Lot.Text = "L-4"
        Sprozi(o.Lot, "Validated")
        ' Cancel still closes the form but does not save, so the file keeps the first-start Lot
        ' 12345.
        Assert.Equal({Vprasanje}, Odgovori("Cancel", AddressOf o.Zapri.PerformClick))
        Assert.True(o.IsDisposed)
        Assert.True(z.Visible)
        Assert.Equal("12345", Vrednosti(4)(1))
        Dim mp = Odpri(Of izpisMP)(z.Liker)
        ' No box is expected, so the flag raised on the closed forms does not carry over to
        ' izpisMP.
        Assert.Empty(Odgovori("OK", AddressOf mp.Zapri.PerformClick))
        Assert.True(mp.IsDisposed)
        Assert.True(z.Visible)
    End Sub
End Class
