' Shows stored values for editing: on load, every text box and check box is filled from shared
' tmp* variables, and those same variables are the baseline each field check compares against.
' Each field's LostFocus or Validated handler normalises and checks its text, then colours the box
' red when the entry is rejected, blue when it is valid but differs from its loaded value, and
' black when it matches. A blue result also sets the shared tmpSprememba flag to "1", which Load
' resets to "0". When the form closes through Zapri, that flag decides whether the user is offered
' a save through Zapisi before Zagon is shown again.
Partial Class izpisMP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is required for the Handles clauses on the LostFocus handlers below to bind to
    ''' these boxes.
    ''' </summary>
    Protected Friend WithEvents TezaL As System.Windows.Forms.TextBox
    Protected Friend WithEvents LotV As System.Windows.Forms.TextBox
    Protected Friend WithEvents LotL As System.Windows.Forms.TextBox
    Protected Friend WithEvents DatumV As System.Windows.Forms.TextBox
    Protected Friend WithEvents DatumL As System.Windows.Forms.TextBox
    Protected Friend WithEvents StNalN As System.Windows.Forms.TextBox
    Protected Friend WithEvents StNalV As System.Windows.Forms.TextBox

    Private Sub Izpis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resetting the flag first means each opening starts with nothing marked as changed.
        ' Assigning Text from code does not move focus, so the filling below raises no LostFocus
        ' or Validated and leaves the flag at "0".
        tmpSprememba = "0"
        ' Each box and check box takes the like-named tmp variable, so these variables are both
        ' the source of the display and the reference that later blue/black comparisons use.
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

        Alk.Text = tmpAlk
        AlkL.Text = tmpAlkL
        AlkV.Text = tmpAlkV
        AlkP.Checked = tmpAlkP
        AlkPis.Text = tmpAlkPis
        AlkVel.Text = tmpAlkVel
    End Sub

    Private Sub Zapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zapri.Click
        ' Only a field that turns blue sets the flag to "1"; red (rejected) entries do not, so a
        ' form whose only edits were rejected closes without the prompt.
        If tmpSprememba = "1" Then
            ' Cancel skips Zapisi, but the form still closes below, so Cancel discards the edits
            ' rather than keeping the form open.
            Select Case MsgBox("Podatki, označeni z modro, so se spremenili! Ali shranim spremembe?", vbOKCancel, "OPOZORILO")
                Case MsgBoxResult.Ok
                    Zapisi()
            End Select
        End If
        ' Close runs before Zagon.Show, so the other form reappears only after this one has
        ' closed.
        Me.Close()
        Zagon.Show()
    End Sub

    Private Sub Datum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub Teza_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Teza.LostFocus
        ' The shared check runs first, and the colour it leaves decides whether the extra check
        ' below runs; red (rejected) and blue (changed) values skip it.
        KontrStevilkLostF("Teza", tmpTeza)

        If Teza.ForeColor = Color.Black Then
            If Len(Teza.Text) < 0 Then
                MsgBox("V polju teža je lahko pozitivno število.")
                Teza.ForeColor = Color.Blue
                tmpSprememba = "1"
            End If
        End If
    End Sub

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
        KontrStevilkLostF("StNalN", tmpStNalN)

        ' Order matters: the shared check above has already rewritten "12.5" as "12,5", so such an
        ' entry is caught by the comma test. A rejection turns the box red and returns focus to
        ' it, overriding the colour the shared check set, while tmpSprememba may already be "1".
        If StNalN.Text.Contains(".") = True Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
        If StNalN.Text.Contains(",") = True Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
    End Sub

    Private Sub StNalV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StNalV.LostFocus
        KontrStevilkLostF("StNalV", tmpStNalV)

        ' Same whole-number rule as StNalN: a value such as "7,0" passes the shared numeric check
        ' but is turned red here and gets focus back.
        If StNalV.Text.Contains(".") = True Then
            MsgBox("V polju StNalV je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalV.ForeColor = Color.Red
            StNalV.Focus()
        End If
        If StNalV.Text.Contains(",") = True Then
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
    ''' Finds the box by name through Me.Controls, so Ime must be the Name of a control placed
    ''' directly on the form. The name lookup ignores case, so "alkV" still finds AlkV. TmpIme is
    ''' the value loaded at startup. Dots become commas and all spaces are removed before checking,
    ''' e.g. " 1 200.5" becomes "1200,5"; whether that counts as numeric follows the current
    ''' culture's separators.
    ''' </summary>
    Sub KontrStevilkLostF(ByRef Ime As String, TmpIme As String)
        Me.Controls(Ime).Text = Me.Controls(Ime).Text.Replace(".", ",")
        Me.Controls(Ime).Text = Me.Controls(Ime).Text.Replace(" ", "")
        ' An empty box is rejected rather than read as zero, and focus is sent back to it.
        If Len(Me.Controls(Ime).Text) = 0 Then
            MsgBox("V polju " & Me.Controls(Ime).Name & " je dovoljen vpis številk")
            Me.Controls(Ime).ForeColor = Color.Red
            Me.Controls(Ime).Focus()
        ElseIf IsNumeric(Me.Controls(Ime).Text) = False Then
            MsgBox("V polju " & Me.Controls(Ime).Name & " je dovoljen vpis številk")
            Me.Controls(Ime).ForeColor = Color.Red
            Me.Controls(Ime).Focus()
        ElseIf Not (Me.Controls(Ime).Text = TmpIme) Then
            Me.Controls(Ime).ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            ' Black marks a valid value equal to the loaded one. It does not reset tmpSprememba,
            ' so once any field has set the flag, it stays "1" even if that field is changed back.
            Me.Controls(Ime).ForeColor = Color.Black
        End If
    End Sub

    Private Sub datum_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        ' DateDiff in days from the entered date to now is positive for past dates, e.g. yesterday
        ' gives 1, so those turn red; today or a later date goes on to the change check.
        If DateDiff("d", Datum.Text, Now) > 0 Then
            Datum.ForeColor = Color.Red
        Else
            If Not (Datum.Text = tmpDatum) Then
                Datum.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else
                Datum.ForeColor = Color.Black
            End If
        End If
    End Sub
    Private Sub Lot_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lot.Validated
        KontrTekst("Lot", tmpLot)
    End Sub
    Private Sub Teza_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Teza.Validated
        ' Only dots are replaced here, and spaces are kept, unlike in KontrStevilkLostF. A
        ' negative weight only shows a warning: it still goes through the blue/black check, so -3
        ' differing from tmpTeza is flagged as a change and can be saved.
        Teza.Text = Teza.Text.Replace(".", ",")
        ' Non-numeric text turns red without a message, and focus is not sent back.
        If IsNumeric(Teza.Text) = False Then
            Teza.ForeColor = Color.Red
        ElseIf CDbl(Teza.Text) < 0 Then
            MsgBox("V polju teža je lahko pozitivno število.")
            If Not (Teza.Text = tmpTeza) Then
                Teza.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else
                Teza.ForeColor = Color.Black
            End If
        Else
            If Not (Teza.Text = tmpTeza) Then
                Teza.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else
                Teza.ForeColor = Color.Black
            End If
        End If
    End Sub

    Private Sub Alk_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Alk.Validated
        ' The dot-to-comma step must come before IsNumeric and CDbl so that both read the same
        ' text.
        Alk.Text = Alk.Text.Replace(".", ",")
        If IsNumeric(Alk.Text) = False Then
            MsgBox("V polje alkohol je dovoljen vpis številk")
            Alk.ForeColor = Color.Red
        ElseIf Not ((CDbl(Alk.Text) >= 0) And (CDbl(Alk.Text) < 10001)) Then
            MsgBox("V polju alkohol je lahko vpisana število med 0 in 10000.")
            If Not (Alk.Text = tmpAlk) Then
                Alk.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else
                Alk.ForeColor = Color.Black
            End If
        Else
            If Not (Alk.Text = tmpAlk) Then
                Alk.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else
                Alk.ForeColor = Color.Black
            End If
        End If
    End Sub

    ''' <summary>
    ''' Levo, Zgoraj, Sirina and Visina are each checked twice when focus leaves them: by
    ''' KontrStevilkLostF in their LostFocus handlers and by KontrStevilk here.
    ''' </summary>
    Private Sub Levo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Levo.Validated
        KontrStevilk("Levo", tmpLevo)
    End Sub

    Private Sub Zgoraj_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zgoraj.Validated
        KontrStevilk("Zgoraj", tmpZgoraj)
    End Sub

    Private Sub Sirina_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sirina.Validated
        KontrStevilk("Sirina", tmpSirina)
    End Sub

    Private Sub Visina_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Visina.Validated
        KontrStevilk("Visina", tmpVisina)
    End Sub

End Class
