' Shows a form for editing stored print settings and label data, and tracks whether the user has
' changed any of it. On load, each control is filled from a tmp-prefixed value, and the same
' values are the baselines the focus handlers later compare against. Each field is checked when it
' loses focus. It turns red and takes focus back when the value is invalid, blue when the value
' differs from its baseline, and black when it matches. Any blue field sets tmpSprememba to "1",
' and on closing that flag decides whether the user is asked to save through Zapisi.
Partial Friend Class izpisO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These boxes are declared WithEvents so the Handles clauses below can attach their LostFocus
    ''' handlers.
    ''' </summary>
    Protected Friend WithEvents TezaV As System.Windows.Forms.TextBox
    Protected Friend WithEvents TezaL As System.Windows.Forms.TextBox
    Protected Friend WithEvents LotV As System.Windows.Forms.TextBox
    Protected Friend WithEvents LotL As System.Windows.Forms.TextBox
    Protected Friend WithEvents DatumV As System.Windows.Forms.TextBox
    Protected Friend WithEvents DatumL As System.Windows.Forms.TextBox
    Protected Friend WithEvents StNalN As System.Windows.Forms.TextBox
    Protected Friend WithEvents StNalV As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Resets the change flag before filling the controls, so a freshly opened form starts with
    ''' nothing unsaved. For each field, L and V go to text boxes, P to a check box, and Pis and Vel
    ''' to further text boxes.
    ''' </summary>
    Private Sub Izpis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmpSprememba = "0"
        Datum.Text = tmpDatum
        Lot.Text = tmpLot
        Teza.Text = tmpTeza
        Vrsta.Text = tmpVrsta
        Naziv.Text = tmpNaziv
        Naslov.Text = tmpNaslov
        Posta.Text = tmpPosta
        Telefon.Text = tmpTelefon
        Zgoraj.Text = tmpZgoraj
        Levo.Text = tmpLevo
        Visina.Text = tmpVisina
        Sirina.Text = tmpSirina
        StNalN.Text = tmpStNalN
        StNalV.Text = tmpStNalV
        DatumL.Text = tmpDatumL
        DatumV.Text = tmpDatumV
        DatumP.Checked = tmpDatumP
        LotL.Text = tmpLotL
        LotV.Text = tmpLotV
        LotP.Checked = tmpLotP
        TezaL.Text = tmpTezaL
        TezaV.Text = tmpTezaV
        TezaP.Checked = tmpTezaP
        VrstaL.Text = tmpVrstaL
        VrstaV.Text = tmpVrstaV
        VrstaP.Checked = tmpVrstaP
        NazivL.Text = tmpNazivL
        NazivV.Text = tmpNazivV
        NazivP.Checked = tmpNazivP
        NaslovL.Text = tmpNaslovL
        NaslovV.Text = tmpNaslovV
        NaslovP.Checked = tmpNaslovP
        PostaL.Text = tmpPostaL
        PostaV.Text = tmpPostaV
        PostaP.Checked = tmpPostaP
        TelefonL.Text = tmpTelefonL
        TelefonV.Text = tmpTelefonV
        TelefonP.Checked = tmpTelefonP
        DatumPis.Text = tmpDatumPis
        DatumVel.Text = tmpDatumVel
        LotPis.Text = tmpLotPis
        LotVel.Text = tmpLotVel
        TezaPis.Text = tmpTezaPis
        TezaVel.Text = tmpTezaVel
        VrstaPis.Text = tmpVrstaPis
        VrstaVel.Text = tmpVrstaVel
        NazivPis.Text = tmpNazivPis
        NazivVel.Text = tmpNazivVel
        NaslovPis.Text = tmpNaslovPis
        NaslovVel.Text = tmpNaslovVel
        PostaPis.Text = tmpPostaPis
        PostaVel.Text = tmpPostaVel
        TelefonPis.Text = tmpTelefonPis
        TelefonVel.Text = tmpTelefonVel

        ' The Alk group is filled last but follows the same pattern of six values as the other
        ' fields.
        Alk.Text = tmpAlk
        AlkL.Text = tmpAlkL
        AlkV.Text = tmpAlkV
        AlkP.Checked = tmpAlkP
        AlkPis.Text = tmpAlkPis
        AlkVel.Text = tmpAlkVel
    End Sub

    Private Sub Zapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zapri.Click
        ' Nested single-line Ifs mean the prompt appears only when the flag is "1", and Zapisi
        ' runs only on OK, so Cancel discards the edits.
        If tmpSprememba = "1" Then If MsgBox("Podatki, označeni z modro, so se spremenili! Ali shranim spremembe?", MsgBoxStyle.OkCancel, "OPOZORILO") = MsgBoxResult.Ok Then Zapisi()
        ' Close and the return to Zagon happen whether or not anything was saved.
        Close()
        My.Forms.Zagon.Show()
    End Sub

    ''' <summary>
    ''' DateDiff counts whole days from the entered date to now, so yesterday gives 1 and is
    ''' rejected, while today gives 0 and is accepted.
    ''' </summary>
    Private Sub Datum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Datum.LostFocus
        If DateDiff("d", Datum.Text, Now) > 0 Then
            MsgBox("Datum ne sme biti manjši od današnjega dne. V primeru težav vpišite datum ročno.")
            Datum.ForeColor = Color.Red
            ' Focus is pulled back so the user stays in the date box until the date is today or
            ' later.
            Datum.Focus()
        ElseIf Datum.Text <> tmpDatum Then
            Datum.ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            Datum.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Teza_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Teza.LostFocus
        ' The shared numeric check runs first, and the extra test below is consulted only when
        ' that check left the field black, meaning valid and unchanged.
        KontrStevilkLostF("Teza", tmpTeza)
        If Teza.ForeColor = Color.Black Then
            If Len(Teza.Text) < 0 Then
                MsgBox("V polju teža je lahko pozitivno število.")
                Teza.ForeColor = Color.Blue
                tmpSprememba = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The LostFocus handlers from here on hand their control's name and loaded value to the shared
    ''' numeric check.
    ''' </summary>
    Private Sub alk_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Alk.LostFocus
        KontrStevilkLostF("Alk", tmpAlk)
    End Sub

    Private Sub Levo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Levo.LostFocus
        KontrStevilkLostF("Levo", tmpLevo)
    End Sub

    Private Sub Zgoraj_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zgoraj.LostFocus
        KontrStevilkLostF("Zgoraj", tmpZgoraj)
    End Sub

    Private Sub Sirina_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sirina.LostFocus
        KontrStevilkLostF("Sirina", tmpSirina)
    End Sub

    Private Sub Visina_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Visina.LostFocus
        KontrStevilkLostF("Visina", tmpVisina)
    End Sub

    Private Sub StNalN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StNalN.LostFocus
        ' After the shared check, decimal separators are rejected so that only whole numbers
        ' stand.
        KontrStevilkLostF("StNalN", tmpStNalN)
        If StNalN.Text.Contains(".") Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
        ' The shared check has already turned any point into a comma, so an entry such as 12.5 is
        ' caught by this comma test.
        If StNalN.Text.Contains(",") Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
    End Sub

    Private Sub StNalV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StNalV.LostFocus
        ' This mirrors the StNalN handler: 12.5 becomes 12,5 in the shared check and is then
        ' rejected here.
        KontrStevilkLostF("StNalV", tmpStNalV)
        If StNalV.Text.Contains(".") Then
            MsgBox("V polju StNalV je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalV.ForeColor = Color.Red
            StNalV.Focus()
        End If
        If StNalV.Text.Contains(",") Then
            MsgBox("V polju StNalV je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalV.ForeColor = Color.Red
            StNalV.Focus()
        End If
    End Sub

    Private Sub DatumL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumL.LostFocus
        KontrStevilkLostF("DatumL", tmpDatumL)
    End Sub

    Private Sub DatumV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumV.LostFocus
        KontrStevilkLostF("DatumV", tmpDatumV)
    End Sub

    Private Sub LotL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotL.LostFocus
        KontrStevilkLostF("LotL", tmpLotL)
    End Sub

    Private Sub LotV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotV.LostFocus
        KontrStevilkLostF("LotV", tmpLotV)
    End Sub

    Private Sub TezaL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaL.LostFocus
        KontrStevilkLostF("TezaL", tmpTezaL)
    End Sub

    Private Sub TezaV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaV.LostFocus
        KontrStevilkLostF("TezaV", tmpTezaV)
    End Sub

    Private Sub AlkL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkL.LostFocus
        KontrStevilkLostF("AlkL", tmpAlkL)
    End Sub

    Private Sub alkV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkV.LostFocus
        ' The lower-case name still finds AlkV, because Controls.Item matches keys without regard
        ' to case.
        KontrStevilkLostF("alkV", tmpAlkV)
    End Sub

    Private Sub VrstaL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaL.LostFocus
        KontrStevilkLostF("VrstaL", tmpVrstaL)
    End Sub

    Private Sub VrstaV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaV.LostFocus
        KontrStevilkLostF("VrstaV", tmpVrstaV)
    End Sub

    Private Sub NazivL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivL.LostFocus
        KontrStevilkLostF("NazivL", tmpNazivL)
    End Sub

    Private Sub NazivV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivV.LostFocus
        KontrStevilkLostF("NazivV", tmpNazivV)
    End Sub

    Private Sub NaslovL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovL.LostFocus
        KontrStevilkLostF("NaslovL", tmpNaslovL)
    End Sub

    Private Sub NaslovV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovV.LostFocus
        KontrStevilkLostF("NaslovV", tmpNaslovV)
    End Sub

    Private Sub PostaL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaL.LostFocus
        KontrStevilkLostF("PostaL", tmpPostaL)
    End Sub

    Private Sub PostaV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaV.LostFocus
        KontrStevilkLostF("PostaV", tmpPostaV)
    End Sub

    Private Sub TelefonL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonL.LostFocus
        KontrStevilkLostF("TelefonL", tmpTelefonL)
    End Sub

    Private Sub TelefonV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonV.LostFocus
        KontrStevilkLostF("TelefonV", tmpTelefonV)
    End Sub

    ''' <summary>
    ''' Looks the control up by name in the form's own Controls collection, so the named box must
    ''' sit directly on the form. The routine normalises the text, then decides its colour and
    ''' whether it counts as a change.
    ''' </summary>
    Public Sub KontrStevilkLostF(ByRef Ime As String, ByVal TmpIme As String)
        ' Points become commas and spaces are removed before any test. For example, "1 2.5"
        ' becomes "12,5", and the cleaned text is written back into the box.
        Me.Controls.Item(Ime).Text = Me.Controls.Item(Ime).Text.Replace(".", ",")
        Me.Controls.Item(Ime).Text = Me.Controls.Item(Ime).Text.Replace(" ", "")
        ' Empty input gets the same message as non-numeric input, and it also turns red and takes
        ' focus back.
        If Len(Me.Controls.Item(Ime).Text) = 0 Then
            MsgBox("V polju " & Me.Controls.Item(Ime).Name & " je dovoljen vpis številk")
            Me.Controls.Item(Ime).ForeColor = Color.Red
            Me.Controls.Item(Ime).Focus()
        ElseIf IsNumeric(Me.Controls.Item(Ime).Text) = False Then
            MsgBox("V polju " & Me.Controls.Item(Ime).Name & " je dovoljen vpis številk")
            Me.Controls.Item(Ime).ForeColor = Color.Red
            Me.Controls.Item(Ime).Focus()
        ElseIf Me.Controls.Item(Ime).Text <> TmpIme Then
            Me.Controls.Item(Ime).ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            Me.Controls.Item(Ime).ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Repeats the date rules from Datum_LostFocus without the message box or refocus, so the
    ''' colour and change flag stay correct after validation.
    ''' </summary>
    Private Sub datum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Datum.Validated
        If DateDiff("d", Datum.Text, Now) > 0 Then
            Datum.ForeColor = Color.Red
        ElseIf Datum.Text <> tmpDatum Then
            Datum.ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            Datum.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Lot_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lot.Validated
        ' Lot is passed to KontrTekst rather than to the numeric check, together with its loaded
        ' value as the baseline.
        KontrTekst("Lot", tmpLot)
    End Sub

End Class
