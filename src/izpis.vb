' Label-printing form. Text boxes hold one label's content (date, lot, weight, alcohol, name,
' address, post, phone) and its layout (margins, label size, row and column counts, per-field
' offsets, visibility flags, font faces and sizes). Validated handlers colour each box red when a
' check fails, blue when its text differs from the matching tmp value, and black when it matches;
' a blue result also sets the shared tmpSprememba to "1". KeyPress handlers send every box through
' EnterVTab, so pressing Enter moves on and fires that validation. The Izpis button calls Zapisi
' and then Printing, which builds fonts from the tmp values and, after the print dialog returns
' OK, prints a document whose pd_PrintPage handler draws a grid of labels. Printing and
' pd_PrintPage read only the tmp values and the font fields, never the boxes.
Partial Class izpis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DateDiff counts whole days from the entered date to now, so a positive result means a date
    ''' before today. Example: yesterday gives 1 and turns the box red, while today gives 0 and
    ''' falls through to the change check. A past date leaves tmpSprememba untouched. DateDiff
    ''' converts the text to a Date, so text that cannot be read as a date throws here.
    ''' </summary>
    Private Sub datum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Datum.Validated
        If DateDiff("d", Datum.Text, Now()) > 0 Then
            Datum.ForeColor = Color.Red
        ElseIf Datum.Text <> tmpDatum Then
            Datum.ForeColor = Color.Blue
            tmpSprememba = "1"
        Else : Datum.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Lot is free text, so KontrTekst only compares it with tmpLot and does no numeric test; it
    ''' still rewrites points as commas, so "A.1" becomes "A,1".
    ''' </summary>
    Private Sub Lot_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lot.Validated
        KontrTekst("Lot", tmpLot)
    End Sub
    ''' <summary>
    ''' Points become commas before IsNumeric runs, so the test judges the text with a comma as the
    ''' decimal separator, and the box keeps the comma form afterwards.
    ''' </summary>
    Private Sub Teza_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Teza.Validated
        Teza.Text = Teza.Text.Replace(".", ",")
        If Not IsNumeric(Teza.Text) Then
            Teza.ForeColor = Color.Red
        Else
            ' A negative weight only shows a message; it still reaches the change check below and
            ' can turn blue and set tmpSprememba. Example: "-5" against a tmpTeza of "500" shows
            ' the message, then turns blue.
            If Teza.Text < 0 Then
                MsgBox("V polju teža je lahko pozitivno število.")
            End If
            If Teza.Text <> tmpTeza Then
                Teza.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else : Teza.ForeColor = Color.Black
            End If
        End If
    End Sub
    ''' <summary>
    ''' Alcohol gets a message for non-numeric text, unlike the weight box, which only turns red.
    ''' </summary>
    Private Sub Alk_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Alk.Validated
        Alk.Text = Alk.Text.Replace(".", ",")
        If Not IsNumeric(Alk.Text) Then
            MsgBox("V polje alkohol je dovoljen vpis številk")
            Alk.ForeColor = Color.Red
        Else
            ' The accepted range is 0 up to but not including 10001, so 10000 and 10000,5 both
            ' pass without a message. An out-of-range value only warns and is still coloured by
            ' the change check.
            If Not ((Alk.Text >= 0) And (Alk.Text < 10001)) Then
                MsgBox("V polju alkohol je lahko vpisana število med 0 in 10000.")
            End If
            If Alk.Text <> tmpAlk Then
                Alk.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else : Alk.ForeColor = Color.Black
            End If
        End If
    End Sub
    ''' <summary>
    ''' These four boxes pair with tmpLevo, tmpZgoraj, tmpSirina and tmpVisina. pd_PrintPage uses
    ''' those values as the left and top start of the grid and as the step per column and per row.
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
    ''' <summary>
    ''' KontrStevilk runs first and may colour the box blue; the checks below then repaint it red
    ''' when the text has a decimal separator. This box pairs with tmpStNalN, which sets the row
    ''' count in pd_PrintPage, so it must hold a whole number.
    ''' </summary>
    Private Sub StNalN_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles StNalN.Validated
        KontrStevilk("StNalN", tmpStNalN)
        If StNalN.Text.Contains(".") Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
        ' Either separator gives the same message and red colour, and Focus puts the caret back in
        ' this box so the user can correct it at once.
        If StNalN.Text.Contains(",") Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same whole-number rule as StNalN, for tmpStNalV, which sets the column count in
    ''' pd_PrintPage.
    ''' </summary>
    Private Sub StNalv_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles StNalV.Validated
        KontrStevilk("StNalV", tmpStNalV)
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

    ''' <summary>
    ''' Boxes ending in L and V pair with the tmp offsets that pd_PrintPage adds to each label's
    ''' corner, L horizontally and V vertically. All of them go through the same numeric check.
    ''' </summary>
    Private Sub DatumL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumL.Validated
        KontrStevilk("DatumL", tmpDatumL)
    End Sub
    Private Sub DatumV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumV.Validated
        KontrStevilk("DatumV", tmpDatumV)
    End Sub
    Private Sub LotL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotL.Validated
        KontrStevilk("LotL", tmpLotL)
    End Sub
    Private Sub LotV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotV.Validated
        KontrStevilk("LotV", tmpLotV)
    End Sub
    Private Sub TezaL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaL.Validated
        KontrStevilk("TezaL", tmpTezaL)
    End Sub
    Private Sub TezaV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaV.Validated
        KontrStevilk("TezaV", tmpTezaV)
    End Sub
    Private Sub AlkL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkL.Validated
        KontrStevilk("AlkL", tmpAlkL)
    End Sub
    Private Sub AlkV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkV.Validated
        KontrStevilk("AlkV", tmpAlkV)
    End Sub
    Private Sub VrstaL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaL.Validated
        KontrStevilk("VrstaL", tmpVrstaL)
    End Sub
    Private Sub VrstaV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaV.Validated
        KontrStevilk("VrstaV", tmpVrstaV)
    End Sub
    Private Sub NazivL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivL.Validated
        KontrStevilk("NazivL", tmpNazivL)
    End Sub
    Private Sub NazivV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivV.Validated
        KontrStevilk("NazivV", tmpNazivV)
    End Sub
    Private Sub NaslovL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovL.Validated
        KontrStevilk("NaslovL", tmpNaslovL)
    End Sub
    Private Sub NaslovV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovV.Validated
        KontrStevilk("NaslovV", tmpNaslovV)
    End Sub
    Private Sub PostaL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaL.Validated
        KontrStevilk("PostaL", tmpPostaL)
    End Sub
    Private Sub PostaV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaV.Validated
        KontrStevilk("PostaV", tmpPostaV)
    End Sub
    Private Sub TelefonL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonL.Validated
        KontrStevilk("TelefonL", tmpTelefonL)
    End Sub
    Private Sub TelefonV_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonV.Validated
        KontrStevilk("TelefonV", tmpTelefonV)
    End Sub
    Private Sub Vrsta1L_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta1L.Validated
        KontrStevilk("Vrsta1L", tmpVrsta1L)
    End Sub
    Private Sub Vrsta1V_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta1V.Validated
        KontrStevilk("Vrsta1V", tmpVrsta1V)
    End Sub
    ''' <summary>
    ''' Shared numeric check. The control is found by its Name key in the form's own Controls
    ''' collection, so Ime must match that name exactly and the box must sit directly on the form.
    ''' Points are written back as commas before the test. Non-numeric text turns red and leaves
    ''' tmpSprememba unchanged; otherwise the box turns blue and sets tmpSprememba to "1" when the
    ''' text differs from TmpIme, and black when it is equal. Example: "1.5" becomes "1,5", which
    ''' turns black if TmpIme is "1,5".
    ''' </summary>
    Sub KontrStevilk(ByRef Ime As String, ByVal TmpIme As String)
        Controls(Ime).Text = Controls(Ime).Text.Replace(".", ",")
        If Not IsNumeric(Controls(Ime).Text) Then
            Controls(Ime).ForeColor = Color.Red
        Else
            If Controls(Ime).Text <> TmpIme Then
                Controls(Ime).ForeColor = Color.Blue
                tmpSprememba = "1"
            Else : Controls(Ime).ForeColor = Color.Black
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as KontrStevilk without the numeric test, so any text, including an empty one, is
    ''' accepted and only compared with TmpIme for the blue or black colour.
    ''' </summary>
    Sub KontrTekst(ByRef Ime As String, ByVal TmpIme As String)
        Controls(Ime).Text = Controls(Ime).Text.Replace(".", ",")
        If Controls(Ime).Text <> TmpIme Then
            Controls(Ime).ForeColor = Color.Blue
            tmpSprememba = "1"
        Else : Controls(Ime).ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Each KeyPress handler from here on only forwards its event to EnterVTab, so every listed box
    ''' treats Enter alike.
    ''' </summary>
    Private Sub Datum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Datum.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Lot_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Lot.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Teza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Teza.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Alk_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Alk.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrsta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vrsta.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub naziv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Naziv.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub naslov_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Naslov.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub posta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Posta.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub telefon_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Telefon.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Levo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Levo.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Zgoraj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Zgoraj.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Sirina_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Sirina.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Visina_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Visina.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub StNalN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles StNalN.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub StNalV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles StNalV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub DatumL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DatumL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub DatumV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DatumV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub DatumP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DatumP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub DatumVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DatumVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub DatumPis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DatumPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub LotL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LotL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub LotV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LotV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Lotp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LotP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub LotVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LotVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Lotpis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LotPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub TezaL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TezaL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub TezaV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TezaV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Tezap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TezaP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub TezaVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TezaVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Tezapis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TezaPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub AlkL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AlkL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub AlkV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AlkV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Alkp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AlkP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub AlkVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AlkVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Alkpis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AlkPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub VrstaL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub VrstaV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrstap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub VrstaVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrstapis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub NazivL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NazivL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub NazivV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NazivV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Nazivp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NazivP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub NazivVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NazivVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Nazivpis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NazivPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub NaslovL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub NaslovV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Naslovp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub NaslovVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Naslovpis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub PostaL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PostaL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub PostaV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PostaV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Postap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PostaP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub PostaVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PostaVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Postapis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PostaPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub TelefonL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonL.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub TelefonV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonV.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub TelefonP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonP.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub TelefonVel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonVel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub TelefonPis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonPis.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrsta1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vrsta1.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrsta1L_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vrsta1L.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrsta1V_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vrsta1V.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrsta1p_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vrsta1P.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrsta1Vel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vrsta1Vel.KeyPress
        EnterVTab(e)
    End Sub
    Private Sub Vrsta1pis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vrsta1Pis.KeyPress
        EnterVTab(e)
    End Sub
    ''' <summary>
    ''' Only Enter is acted on; every other key passes through unchanged. SendKeys.Send queues the
    ''' Tab to the active window, so the focus move happens after this handler returns.
    ''' </summary>
    Sub EnterVTab(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter is turned into a Tab, so focus moves to the next control in tab
        ' order and the field being left raises Validated. The key press is not marked handled, so
        ' the control still receives the Enter.
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' InitializeComponent must run before any handler here touches the controls it creates.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Zapisi runs before Printing. Printing and pd_PrintPage draw from the tmp values rather than
    ''' the boxes, so any change Zapisi makes to those values must come first to appear on the
    ''' labels.
    ''' </summary>
    Private Sub Izpis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Izpis.Click
        Zapisi()
        Printing()
    End Sub
    Sub Printing()
        ' The fonts are stored in form-level fields because pd_PrintPage reads them from there
        ' while pd.Print runs.
        printFont = New Font("Arial", 10)
        pisavaTNR10 = New Font("Times New Roman", 10)
        pisavaTNR12 = New Font("Times New Roman", 12)
        pisavaTNR9 = New Font("Times New Roman", 9)
        pisavaTNR18 = New Font("Times New Roman", 18)
        ' Each field's face comes from its tmp Pis value and its size from its tmp Vel value
        ' through CSng. A size that cannot be converted throws before the dialog opens, and a size
        ' of zero or less is rejected by the Font constructor.
        pisavaDatum = New Font(tmpDatumPis, CSng(tmpDatumVel))
        pisavaAlk = New Font(tmpAlkPis, CSng(tmpAlkVel))
        pisavaLot = New Font(tmpLotPis, CSng(tmpLotVel))
        pisavaTeza = New Font(tmpTezaPis, CSng(tmpTezaVel))
        pisavaVrsta = New Font(tmpVrstaPis, CSng(tmpVrstaVel))
        pisavaNaziv = New Font(tmpNazivPis, CSng(tmpNazivVel))
        pisavaNaslov = New Font(tmpNaslovPis, CSng(tmpNaslovVel))
        pisavaPosta = New Font(tmpPostaPis, CSng(tmpPostaVel))
        pisavaTelefon = New Font(tmpTelefonPis, CSng(tmpTelefonVel))
        pisavaVrsta1 = New Font(tmpVrsta1Pis, CSng(tmpVrsta1Vel))
        ' A new PrintDocument, with its own PrintPage handler, is made on every click, so handlers
        ' never pile up on one document.
        Dim pd As New Drawing.Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        Dim dlg As New System.Windows.Forms.PrintDialog
        dlg.Document = pd
        Dim result As DialogResult
        result = dlg.ShowDialog

        ' Cancelling the dialog prints nothing. Print raises PrintPage, and because pd_PrintPage
        ' never sets HasMorePages, one page is produced, holding the whole grid.
        If result = System.Windows.Forms.DialogResult.OK Then
            pd.Print()
        End If
    End Sub

    ' This routine is called when the PrintDocument requires a printed page.
    Private Sub pd_PrintPage(ByVal sender As System.Object, _
        ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        ' The loop counters are Single so they multiply directly with the converted label width
        ' and height.
        Dim j As Single
        Dim i As Single

        Dim x As Single
        Dim y As Single
        Dim xSirina As Single
        Dim vDolzin As Single
        j = 0
        i = 0
        ' Margins and label size are converted once per page; each field's own offsets are
        ' converted again at every draw inside the loop.
        x = CmToPoints(tmpLevo)
        xSirina = CmToPoints(tmpSirina)
        y = CmToPoints(tmpZgoraj)
        vDolzin = CmToPoints(tmpVisina)
        Dim DatumTmp As String
        Dim Enota As String
        ' CDbl(tmpTeza) picks the unit for the type "5" labels: a value over 10 gets " ml" and 10
        ' or less gets " l". Example: 750 gives "750 ml" and 1 gives "1 l". The other label types
        ' always append " g". The conversion runs for every label type, so a non-numeric tmpTeza
        ' throws here whatever the type.
        If CDbl(tmpTeza) > 10 Then Enota = " ml" Else Enota = " l"

        ' With Center alignment the x passed to DrawString is the centre of the text. The type "5"
        ' branch uses this for name, address, post and phone.
        Dim xSF As New StringFormat
        xSF.Alignment = StringAlignment.Center

        ' With Far alignment the x passed to DrawString is the right edge of the text, so Vrsta1's
        ' offset marks where the text ends.
        Dim xSFdesno As New StringFormat
        xSFdesno.Alignment = StringAlignment.Far

        ' j counts tmpStNalN rows, stepping down by the label height. i counts tmpStNalV
        ' columns, stepping right by the label width. With tmpStNalN = 3 and tmpStNalV = 2, six
        ' labels are drawn. A count of 0 or less draws nothing. Each field sits at the margin
        ' (tmpLevo, tmpZgoraj) plus the label index times the label size plus that field's own L
        ' and V offset, so the offsets repeat identically in every label.
        For j = 0 To (tmpStNalN - 1)


            ' Columns form the inner loop, so labels are drawn row by row, left to right.
            For i = 0 To (tmpStNalV - 1)
                'Datum
                DatumTmp = tmpDatum
                ' A leading point lets the first part be matched like the others. ".0" then strips
                ' leading zeros, each point gets a following space, and doubled spaces collapse.
                ' Trace "05.03.2024": ".05.03.2024", then ". 5. 3.2024", then ".  5.  3. 2024",
                ' then ". 5. 3. 2024". Mid from character 2 gives " 5. 3. 2024", at most 15
                ' characters, keeping the space that followed the added point.
                DatumTmp = "." & DatumTmp
                DatumTmp = Replace(DatumTmp, ".0", ". ", 1, -1, vbBinaryCompare)
                DatumTmp = Replace(DatumTmp, ".", ". ", 1, -1, vbBinaryCompare)
                DatumTmp = Replace(DatumTmp, "  ", " ", 1, -1, vbBinaryCompare)
                DatumTmp = Mid(DatumTmp, 2, 15)
                ' Every field follows this pattern: it is drawn only when its P flag is exactly
                ' "1", at the label's corner plus that field's own L and V offsets, in its own
                ' font. Date, lot, Vrsta and Vrsta1 are drawn the same way for every label type.
                If tmpDatumP = "1" Then ev.Graphics.DrawString(DatumTmp, pisavaDatum, Brushes.Black, x + i * xSirina + CmToPoints(tmpDatumL), y + j * vDolzin + CmToPoints(tmpDatumV))
                'Lot
                If tmpLotP = "1" Then ev.Graphics.DrawString(tmpLot, pisavaLot, Brushes.Black, x + i * xSirina + CmToPoints(tmpLotL), y + j * vDolzin + CmToPoints(tmpLotV))
                'vrsta
                If tmpVrstaP = "1" Then ev.Graphics.DrawString(tmpVrsta, pisavaVrsta, Brushes.Black, x + i * xSirina + CmToPoints(tmpVrstaL), y + j * vDolzin + CmToPoints(tmpVrstaV))
                'vrsta1
                If tmpVrsta1P = "1" Then ev.Graphics.DrawString(tmpVrsta1, pisavaVrsta1, Brushes.Black, x + i * xSirina + CmToPoints(tmpVrsta1L), y + j * vDolzin + CmToPoints(tmpVrsta1V), xSFdesno)

                ' Any type other than "5" prints the weight in grams and left-aligns name,
                ' address, post and phone, with no alcohol line. Type "5" adds the alcohol as "
                ' vol %", prints the weight with the ml or l unit, and centres name, address, post
                ' and phone on their x offset.
                If tmpTipNalepke <> "5" Then
                    'teza
                    If tmpTezaP = "1" Then ev.Graphics.DrawString(tmpTeza & " g", pisavaTeza, Brushes.Black, x + i * xSirina + CmToPoints(tmpTezaL), y + j * vDolzin + CmToPoints(tmpTezaV))
                    'naziv
                    If tmpNazivP = "1" Then ev.Graphics.DrawString(tmpNaziv, pisavaNaziv, Brushes.Black, x + i * xSirina + CmToPoints(tmpNazivL), y + j * vDolzin + CmToPoints(tmpNazivV))
                    'naslov
                    If tmpNaslovP = "1" Then ev.Graphics.DrawString(tmpNaslov, pisavaNaslov, Brushes.Black, x + i * xSirina + CmToPoints(tmpNaslovL), y + j * vDolzin + CmToPoints(tmpNaslovV))
                    'posta
                    If tmpPostaP = "1" Then ev.Graphics.DrawString(tmpPosta, pisavaPosta, Brushes.Black, x + i * xSirina + CmToPoints(tmpPostaL), y + j * vDolzin + CmToPoints(tmpPostaV))
                    'telefon
                    If tmpTelefonP = "1" Then ev.Graphics.DrawString(tmpTelefon, pisavaTelefon, Brushes.Black, x + i * xSirina + CmToPoints(tmpTelefonL), y + j * vDolzin + CmToPoints(tmpTelefonV))
                Else
                    'Alk
                    If tmpAlkP = "1" Then ev.Graphics.DrawString(tmpAlk & " vol %", pisavaAlk, Brushes.Black, x + i * xSirina + CmToPoints(tmpAlkL), y + j * vDolzin + CmToPoints(tmpAlkV))
                    'teza
                    If tmpTezaP = "1" Then ev.Graphics.DrawString(tmpTeza & Enota, pisavaTeza, Brushes.Black, x + i * xSirina + CmToPoints(tmpTezaL), y + j * vDolzin + CmToPoints(tmpTezaV))
                    'naziv
                    If tmpNazivP = "1" Then ev.Graphics.DrawString(tmpNaziv, pisavaNaziv, Brushes.Black, x + i * xSirina + CmToPoints(tmpNazivL), y + j * vDolzin + CmToPoints(tmpNazivV), xSF)
                    'naslov
                    If tmpNaslovP = "1" Then ev.Graphics.DrawString(tmpNaslov, pisavaNaslov, Brushes.Black, x + i * xSirina + CmToPoints(tmpNaslovL), y + j * vDolzin + CmToPoints(tmpNaslovV), xSF)
                    'posta
                    If tmpPostaP = "1" Then ev.Graphics.DrawString(tmpPosta, pisavaPosta, Brushes.Black, x + i * xSirina + CmToPoints(tmpPostaL), y + j * vDolzin + CmToPoints(tmpPostaV), xSF)
                    'telefon
                    If tmpTelefonP = "1" Then ev.Graphics.DrawString(tmpTelefon, pisavaTelefon, Brushes.Black, x + i * xSirina + CmToPoints(tmpTelefonL), y + j * vDolzin + CmToPoints(tmpTelefonV), xSF)
                End If


            Next i
        Next j
    End Sub


End Class
