' Shows and edits the stored values of the izpis form, which are kept in shared tmp variables.
' Load copies each tmp value into its control and clears tmpSprememba. Each numeric text box is
' checked by KontrStevilkLostF when it loses focus; Datum has its own check. Valid text that
' differs from its tmp baseline is shown in blue and sets tmpSprememba to "1". Invalid text is
' shown in red and gets focus back. Zapri reads tmpSprememba to decide whether to offer Zapisi
' before it closes the form and shows Zagon.
Partial Class izpis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These boxes are declared WithEvents so that the Handles LostFocus clauses below can attach
    ''' to them.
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
    ''' Resets the change flag, shows or hides the Vrsta1 row according to tmpTipNalepke, then
    ''' copies every tmp value into its control. Controls ending in P are check boxes, so they take
    ''' Checked rather than Text.
    ''' </summary>
    Private Sub Izpis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first; setting Text below does not raise the flag, because only the LostFocus
        ' handlers set it to "1".
        tmpSprememba = "0"
        ' Example: tmpTipNalepke "1" hides Label36, Label37 and the six Vrsta1 controls. Any other
        ' value, including empty, shows them.
        If tmpTipNalepke = "1" Then
            Label36.Visible = False
            Label37.Visible = False
            Vrsta1.Visible = False
            Vrsta1L.Visible = False
            Vrsta1V.Visible = False
            Vrsta1P.Visible = False
            Vrsta1Pis.Visible = False
            Vrsta1Vel.Visible = False

        Else
            Label36.Visible = True
            Label37.Visible = True
            Vrsta1.Visible = True
            Vrsta1L.Visible = True
            Vrsta1V.Visible = True
            Vrsta1P.Visible = True
            Vrsta1Pis.Visible = True
            Vrsta1Vel.Visible = True
        End If
        ' These tmp values are also the baselines the LostFocus handlers compare against, so text
        ' put back to its loaded value turns black again.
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
        ' Check boxes have no handler in this form, so toggling one never sets tmpSprememba.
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
        Vrsta1.Text = tmpVrsta1
        Vrsta1L.Text = tmpVrsta1L
        Vrsta1V.Text = tmpVrsta1V
        Vrsta1P.Checked = tmpVrsta1P
        Vrsta1Pis.Text = tmpVrsta1Pis
        Vrsta1Vel.Text = tmpVrsta1Vel
    End Sub
    ''' <summary>
    ''' Offers to save only when some handler flagged a change; the form closes and Zagon is shown
    ''' in every case.
    ''' </summary>
    Private Sub Zapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zapri.Click
        Dim dlg As MsgBoxResult
        If tmpSprememba = "1" Then
            dlg = MsgBox("Podatki, označeni z modro, so se spremenili! Ali shranim spremembe?", MsgBoxStyle.OkCancel, "OPOZORILO")
            ' Cancel skips Zapisi but does not stop the close.
            If dlg = MsgBoxResult.Ok Then 'Pritisnjen gumb OK v draialnem oknu za opozorilo
                Zapisi()
            End If
        End If
        ' Close runs before Zagon is shown, so the two forms are never visible together.
        Me.Close()
        Zagon.Show()

    End Sub

    ''' <summary>
    ''' DateDiff counts whole days from the entered date to now. A positive result means the date
    ''' lies before today. Example: yesterday gives 1 and is rejected; today gives 0 and passes.
    ''' </summary>
    Private Sub Datum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Datum.LostFocus
        If DateDiff("d", Datum.Text, Now()) > 0 Then
            MsgBox("Datum ne sme biti manjši od današnjega dne. V primeru težav vpišite datum ročno.")
            Datum.ForeColor = Color.Red
            ' Focus goes back to the box, so the user cannot leave it by tabbing while the date is
            ' in the past.
            Datum.Focus()
        Else
            ' The text is compared as a string, so a different spelling of the same date still
            ' counts as a change.
            If Datum.Text <> tmpDatum Then
                Datum.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else
                Datum.ForeColor = Color.Black
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the shared numeric check, then applies a further test only while the box is black,
    ''' that is, unchanged from tmpTeza.
    ''' </summary>
    Private Sub Teza_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Teza.LostFocus
        Call KontrStevilkLostF("Teza", tmpTeza)
        If Teza.ForeColor = Color.Black Then
            If Len(Teza.Text) < 0 Then
                MsgBox("V polju teža je lahko pozitivno število.")
                Teza.ForeColor = Color.Blue
                tmpSprememba = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Alk and the boxes below need only the shared check. Each handler passes its control's name
    ''' and its own tmp baseline.
    ''' </summary>
    Private Sub alk_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Alk.LostFocus
        Call KontrStevilkLostF("Alk", tmpAlk)

    End Sub
    Private Sub Levo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Levo.LostFocus
        Call KontrStevilkLostF("Levo", tmpLevo)

    End Sub

    Private Sub Zgoraj_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zgoraj.LostFocus
        Call KontrStevilkLostF("Zgoraj", tmpZgoraj)

    End Sub

    Private Sub Sirina_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sirina.LostFocus
        Call KontrStevilkLostF("Sirina", tmpSirina)

    End Sub

    Private Sub Visina_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Visina.LostFocus
        Call KontrStevilkLostF("Visina", tmpVisina)

    End Sub

    ''' <summary>
    ''' The shared check runs first and has already turned any "." into ",". This makes the comma
    ''' test the one that rejects a decimal. A rejection overrides the blue or black the shared
    ''' check may have set.
    ''' </summary>
    Private Sub StNalN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StNalN.LostFocus
        Call KontrStevilkLostF("StNalN", tmpStNalN)
        If StNalN.Text.Contains(".") Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
        If StNalN.Text.Contains(",") Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same integer-only rule as StNalN, applied to StNalV.
    ''' </summary>
    Private Sub StNalV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StNalV.LostFocus
        Call KontrStevilkLostF("StNalV", tmpStNalV)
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
        Call KontrStevilkLostF("DatumL", tmpDatumL)

    End Sub

    Private Sub DatumV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumV.LostFocus
        Call KontrStevilkLostF("DatumV", tmpDatumV)

    End Sub

    Private Sub LotL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotL.LostFocus
        Call KontrStevilkLostF("LotL", tmpLotL)

    End Sub

    Private Sub LotV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotV.LostFocus
        Call KontrStevilkLostF("LotV", tmpLotV)

    End Sub

    Private Sub TezaL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaL.LostFocus
        Call KontrStevilkLostF("TezaL", tmpTezaL)

    End Sub

    Private Sub TezaV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaV.LostFocus
        Call KontrStevilkLostF("TezaV", tmpTezaV)

    End Sub

    Private Sub AlkL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkL.LostFocus
        Call KontrStevilkLostF("AlkL", tmpAlkL)

    End Sub

    ''' <summary>
    ''' The lowercase "alkV" still finds AlkV, because the ControlCollection string indexer matches
    ''' keys without regard to case.
    ''' </summary>
    Private Sub alkV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkV.LostFocus
        Call KontrStevilkLostF("alkV", tmpAlkV)

    End Sub

    Private Sub VrstaL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaL.LostFocus
        Call KontrStevilkLostF("VrstaL", tmpVrstaL)

    End Sub

    Private Sub VrstaV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaV.LostFocus
        Call KontrStevilkLostF("VrstaV", tmpVrstaV)

    End Sub

    Private Sub NazivL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivL.LostFocus
        Call KontrStevilkLostF("NazivL", tmpNazivL)

    End Sub

    Private Sub NazivV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivV.LostFocus
        Call KontrStevilkLostF("NazivV", tmpNazivV)

    End Sub

    Private Sub NaslovL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovL.LostFocus
        Call KontrStevilkLostF("NaslovL", tmpNaslovL)

    End Sub

    Private Sub NaslovV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovV.LostFocus
        Call KontrStevilkLostF("NaslovV", tmpNaslovV)

    End Sub

    Private Sub PostaL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaL.LostFocus
        Call KontrStevilkLostF("PostaL", tmpPostaL)

    End Sub

    Private Sub PostaV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaV.LostFocus
        Call KontrStevilkLostF("PostaV", tmpPostaV)

    End Sub

    Private Sub TelefonL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonL.LostFocus
        Call KontrStevilkLostF("TelefonL", tmpTelefonL)

    End Sub

    Private Sub TelefonV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonV.LostFocus
        Call KontrStevilkLostF("TelefonV", tmpTelefonV)

    End Sub

    Private Sub Vrsta1L_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta1L.LostFocus
        Call KontrStevilkLostF("Vrsta1L", tmpVrsta1L)

    End Sub

    Private Sub Vrsta1V_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta1V.LostFocus
        Call KontrStevilkLostF("Vrsta1V", tmpVrsta1V)

    End Sub

    ''' <summary>
    ''' Ime must equal the Name of a control held directly in Me.Controls, because the string
    ''' indexer returns Nothing otherwise. The text is normalised and then tested for being empty or
    ''' non-numeric; a failure paints it red and refocuses it. A passing value is compared with
    ''' TmpIme to pick blue (changed, flag raised) or black.
    ''' </summary>
    Sub KontrStevilkLostF(ByRef Ime As String, ByVal TmpIme As String)
        ' The normalised text is written back into the box, so what Zapisi later sees uses commas
        ' and no spaces. Example: "12.5 " becomes "12,5".
        Me.Controls(Ime).Text = Me.Controls(Ime).Text.Replace(".", ",")
        ' Spaces are removed before IsNumeric runs, so "1 000" is tested as "1000".
        Me.Controls(Ime).Text = Me.Controls(Ime).Text.Replace(" ", "")
        ' An empty box, or one that held only spaces, is rejected here rather than being treated
        ' as zero.
        If Len(Me.Controls(Ime).Text) = 0 Then
            MsgBox("V polju " + Me.Controls(Ime).Name + " je dovoljen vpis številk")
            Me.Controls(Ime).ForeColor = Color.Red
            Me.Controls(Ime).Focus()
        Else
            If IsNumeric(Me.Controls(Ime).Text) = False Then
                MsgBox("V polju " + Me.Controls(Ime).Name + " je dovoljen vpis številk")
                Me.Controls(Ime).ForeColor = Color.Red
                Me.Controls(Ime).Focus()
            Else
                ' The comparison is on text, so "12,50" against a baseline of "12,5" counts as a
                ' change and turns blue.
                If Me.Controls(Ime).Text <> TmpIme Then
                    Me.Controls(Ime).ForeColor = Color.Blue
                    ' The flag is only ever raised here and in the Datum and Teza handlers.
                    ' Turning a box back to black does not lower it, so Zapri still asks.
                    tmpSprememba = "1"
                Else
                    Me.Controls(Ime).ForeColor = Color.Black
                End If
            End If

        End If

    End Sub


End Class
