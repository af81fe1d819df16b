' A form for setting up and printing labels. Leaving a numeric field checks and recolours it: red
' when it is not a number, blue when it differs from its stored tmp value (which also sets
' tmpSprememba to "1"), black when it matches. Pressing Enter in any field behaves like Tab, so
' the same checks run as the user moves on. The print button runs Zapisi and then Printing.
' Printing builds the fonts from the stored family and size values and shows the print dialog;
' pd_PrintPage then lays out a grid of labels from the shared tmp values, each item placed by
' centimetre offsets inside its cell.
Partial Class izpisO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clauses below need these boxes to be declared WithEvents. KontrStevilk also
    ''' finds them by the string names "AlkL" and "AlkV", so renaming a control means changing those
    ''' literals too.
    ''' </summary>
    Protected Friend WithEvents AlkV As System.Windows.Forms.TextBox
    Protected Friend WithEvents AlkL As System.Windows.Forms.TextBox

#Region ". Event Handlers ."

#Region ". Validations ."
    Private Sub Teza_Validated(sender As Object, e As System.EventArgs) Handles Teza.Validated
        ' Dots become commas before IsNumeric, so either decimal separator is accepted. The
        ' comparisons below then convert the text to a number implicitly.
        Teza.Text = Teza.Text.Replace(".", ",")
        If Not IsNumeric(Teza.Text) Then
            Teza.ForeColor = Color.Red
        Else
            ' A negative weight only shows a message. The field is still coloured and flagged by
            ' the comparison with tmpTeza below.
            If Teza.Text < 0 Then
                MsgBox("V polju teža je lahko pozitivno število.")
            End If
            ' Only a value that differs from the stored weight sets tmpSprememba. Non-numeric text
            ' turns red and leaves the flag untouched.
            If Teza.Text <> tmpTeza Then
                Teza.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else
                Teza.ForeColor = Color.Black
            End If
        End If
    End Sub
    Private Sub Alk_Validated(sender As Object, e As System.EventArgs) Handles Alk.Validated
        Alk.Text = Alk.Text.Replace(".", ",")
        ' Unlike the weight field, non-numeric alcohol text shows a message as well as turning
        ' red.
        If Not IsNumeric(Alk.Text) Then
            MsgBox("V polje alkohol je dovoljen vpis številk")
            Alk.ForeColor = Color.Red
        Else
            ' The range test excludes 10001 and above, and the value still goes on to the change
            ' comparison whatever its outcome.
            If Not (Alk.Text >= 0 And Alk.Text < 10001) Then
                MsgBox("V polju alkohol je lahko vpisana število med 0 in 10000.")
            End If
            If Alk.Text <> tmpAlk Then
                Alk.ForeColor = Color.Blue
                tmpSprememba = "1"
            Else
                Alk.ForeColor = Color.Black
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each per-field handler passes the control's Name as a literal plus its stored value. The
    ''' literal must match the Name exactly, because KontrStevilk looks the control up by that
    ''' string.
    ''' </summary>
    Private Sub Levo_Validated(sender As Object, e As System.EventArgs) Handles Levo.Validated
        KontrStevilk("Levo", tmpLevo)
    End Sub
    Private Sub Zgoraj_Validated(sender As Object, e As System.EventArgs) Handles Zgoraj.Validated
        KontrStevilk("Zgoraj", tmpZgoraj)
    End Sub
    Private Sub Sirina_Validated(sender As Object, e As System.EventArgs) Handles Sirina.Validated
        KontrStevilk("Sirina", tmpSirina)
    End Sub
    Private Sub Visina_Validated(sender As Object, e As System.EventArgs) Handles Visina.Validated
        KontrStevilk("Visina", tmpVisina)
    End Sub
    Private Sub StNalN_Validated(sender As Object, e As System.EventArgs) Handles StNalN.Validated
        ' KontrStevilk runs first, so the colour and change flag are set before the whole-number
        ' rule. A separator in the text then overrides the colour with red and puts focus back in
        ' the field, but any change flag already set stays set.
        KontrStevilk("StNalN", tmpStNalN)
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
    Private Sub StNalv_Validated(sender As Object, e As System.EventArgs) Handles StNalV.Validated
        ' Same whole-number rule as StNalN. This field gives the number of label columns used by
        ' pd_PrintPage, while StNalN gives the rows.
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
    Private Sub DatumL_Validated(sender As Object, e As System.EventArgs) Handles DatumL.Validated
        KontrStevilk("DatumL", tmpDatumL)
    End Sub
    Private Sub DatumV_Validated(sender As Object, e As System.EventArgs) Handles DatumV.Validated
        KontrStevilk("DatumV", tmpDatumV)
    End Sub
    Private Sub LotL_Validated(sender As Object, e As System.EventArgs) Handles LotL.Validated
        KontrStevilk("LotL", tmpLotL)
    End Sub
    Private Sub LotV_Validated(sender As Object, e As System.EventArgs) Handles LotV.Validated
        KontrStevilk("LotV", tmpLotV)
    End Sub
    Private Sub TezaL_Validated(sender As Object, e As System.EventArgs) Handles TezaL.Validated
        KontrStevilk("TezaL", tmpTezaL)
    End Sub
    Private Sub TezaV_Validated(sender As Object, e As System.EventArgs) Handles TezaV.Validated
        KontrStevilk("TezaV", tmpTezaV)
    End Sub
    Private Sub AlkL_Validated(sender As Object, e As System.EventArgs) Handles AlkL.Validated
        KontrStevilk("AlkL", tmpAlkL)
    End Sub
    Private Sub AlkV_Validated(sender As Object, e As System.EventArgs) Handles AlkV.Validated
        KontrStevilk("AlkV", tmpAlkV)
    End Sub
    Private Sub VrstaL_Validated(sender As Object, e As System.EventArgs) Handles VrstaL.Validated
        KontrStevilk("VrstaL", tmpVrstaL)
    End Sub
    Private Sub VrstaV_Validated(sender As Object, e As System.EventArgs) Handles VrstaV.Validated
        KontrStevilk("VrstaV", tmpVrstaV)
    End Sub
    Private Sub NazivL_Validated(sender As Object, e As System.EventArgs) Handles NazivL.Validated
        KontrStevilk("NazivL", tmpNazivL)
    End Sub
    Private Sub NazivV_Validated(sender As Object, e As System.EventArgs) Handles NazivV.Validated
        KontrStevilk("NazivV", tmpNazivV)
    End Sub
    Private Sub NaslovL_Validated(sender As Object, e As System.EventArgs) Handles NaslovL.Validated
        KontrStevilk("NaslovL", tmpNaslovL)
    End Sub
    Private Sub NaslovV_Validated(sender As Object, e As System.EventArgs) Handles NaslovV.Validated
        KontrStevilk("NaslovV", tmpNaslovV)
    End Sub
    Private Sub PostaL_Validated(sender As Object, e As System.EventArgs) Handles PostaL.Validated
        KontrStevilk("PostaL", tmpPostaL)
    End Sub
    Private Sub PostaV_Validated(sender As Object, e As System.EventArgs) Handles PostaV.Validated
        KontrStevilk("PostaV", tmpPostaV)
    End Sub
    Private Sub TelefonL_Validated(sender As Object, e As System.EventArgs) Handles TelefonL.Validated
        KontrStevilk("TelefonL", tmpTelefonL)
    End Sub
    Private Sub TelefonV_Validated(sender As Object, e As System.EventArgs) Handles TelefonV.Validated
        KontrStevilk("TelefonV", tmpTelefonV)
    End Sub

    ''' <summary>
    ''' The control is found by name in the form's own Controls collection, so a control nested
    ''' inside a container would not be found there. Its text is normalised to commas, checked with
    ''' IsNumeric and then compared as a string with TmpIme. For example, if TmpIme is "2,5" and the
    ''' user types "2.5", the text becomes "2,5", matches, and stays black. Typing "3" turns it blue
    ''' and sets tmpSprememba.
    ''' </summary>
    Public Sub KontrStevilk(ByRef Ime As String, ByVal TmpIme As String)
        ' The normalised text is written back into the box, so the user sees the comma version
        ' after leaving the field.
        Controls.Item(Ime).Text = Controls.Item(Ime).Text.Replace(".", ",")
        If Not IsNumeric(Controls.Item(Ime).Text) Then
            Controls.Item(Ime).ForeColor = Color.Red
        ElseIf Controls.Item(Ime).Text <> TmpIme Then
            Controls.Item(Ime).ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            Controls.Item(Ime).ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' The text version skips the numeric test, so any text is accepted. It still swaps dots for
    ''' commas before comparing with TmpIme, so a dot typed into free text is stored as a comma.
    ''' </summary>
    Public Sub KontrTekst(ByRef Ime As String, ByVal TmpIme As String)
        Controls.Item(Ime).Text = Controls.Item(Ime).Text.Replace(".", ",")
        If Controls.Item(Ime).Text <> TmpIme Then
            Controls.Item(Ime).ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            Controls.Item(Ime).ForeColor = Color.Black
        End If
    End Sub

#End Region

#Region ". KeyPress events ."
    ''' <summary>
    ''' Every KeyPress handler in this region only forwards to EnterVTab, so Enter moves to the next
    ''' field in each of them.
    ''' </summary>
    Private Sub Datum_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Datum.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Lot_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Lot.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Teza_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Teza.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Alk_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Alk.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Vrsta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Vrsta.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub naziv_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Naziv.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub naslov_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Naslov.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub posta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Posta.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub telefon_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Telefon.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Levo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Levo.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Zgoraj_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Zgoraj.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Sirina_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Sirina.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Visina_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Visina.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub StNalN_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles StNalN.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub StNalV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles StNalV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub DatumL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DatumL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub DatumV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DatumV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub DatumP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DatumP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub DatumVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DatumVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub DatumPis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DatumPis.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub LotL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles LotL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub LotV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles LotV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Lotp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles LotP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub LotVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles LotVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Lotpis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles LotPis.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub TezaL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TezaL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub TezaV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TezaV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Tezap_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TezaP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub TezaVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TezaVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Tezapis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TezaPis.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub AlkL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AlkL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub AlkV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AlkV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Alkp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AlkP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub AlkVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AlkVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Alkpis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles AlkPis.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub VrstaL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub VrstaV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Vrstap_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub VrstaVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Vrstapis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles VrstaPis.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub NazivL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NazivL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub NazivV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NazivV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Nazivp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NazivP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub NazivVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NazivVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Nazivpis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NazivPis.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub NaslovL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub NaslovV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Naslovp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub NaslovVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Naslovpis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NaslovPis.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub PostaL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PostaL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub PostaV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PostaV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Postap_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PostaP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub PostaVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PostaVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub Postapis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PostaPis.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub TelefonL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonL.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub TelefonV_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonV.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub TelefonP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonP.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub TelefonVel_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonVel.KeyPress
        EnterVTab(e)
    End Sub

    Private Sub TelefonPis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonPis.KeyPress
        EnterVTab(e)
    End Sub

    ''' <summary>
    ''' Enter arrives as character 13. Sending a Tab keystroke moves focus to the next control in
    ''' tab order, which also raises Validated on the field being left. The Enter key press itself
    ''' is not marked handled.
    ''' </summary>
    Public Sub EnterVTab(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then SendKeys.Send("{TAB}")
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' InitializeComponent must run before any handler fires, because the Handles clauses depend on
    ''' the WithEvents controls it creates.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Zapisi runs before Printing, so whatever it does is complete before the fonts are built and
    ''' the dialog opens.
    ''' </summary>
    Private Sub Izpis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Izpis.Click
        Zapisi()
        Printing()
    End Sub

    ''' <summary>
    ''' The fonts are stored in fields rather than locals because pd_PrintPage reads them during
    ''' pd.Print. For that reason they must be built before the dialog is shown.
    ''' </summary>
    Public Sub Printing()
        'Povezava na pisave
        printFont = New System.Drawing.Font("Arial", 10)
        ' Each per-item font takes its family from a tmp...Pis value and its point size from
        ' tmp...Vel via CSng. CSng follows the current culture, so a size such as "10,5" is read
        ' by local rules.
        pisavaTNR10 = New System.Drawing.Font("Times New Roman", 10)
        pisavaTNR9 = New System.Drawing.Font("Times New Roman", 9)
        pisavaTNR18 = New System.Drawing.Font("Times New Roman", 18)


        'Datum     
        pisavaDatum = New System.Drawing.Font(tmpDatumPis, CSng(tmpDatumVel))

        'Alk      

        pisavaAlk = New System.Drawing.Font(tmpAlkPis, CSng(tmpAlkVel))

        'Lot      

        pisavaLot = New System.Drawing.Font(tmpLotPis, CSng(tmpLotVel))

        'Teza        

        pisavaTeza = New System.Drawing.Font(tmpTezaPis, CSng(tmpTezaVel))

        'Vrsta        

        pisavaVrsta = New System.Drawing.Font(tmpVrstaPis, CSng(tmpVrstaVel))

        'Naziv   

        pisavaNaziv = New System.Drawing.Font(tmpNazivPis, CSng(tmpNazivVel))

        'Naslov   

        pisavaNaslov = New System.Drawing.Font(tmpNaslovPis, CSng(tmpNaslovVel))

        'Posta    

        pisavaPosta = New System.Drawing.Font(tmpPostaPis, CSng(tmpPostaVel))

        'Telefon        

        pisavaTelefon = New System.Drawing.Font(tmpTelefonPis, CSng(tmpTelefonVel))

        'Izpis
        Dim pd As New System.Drawing.Printing.PrintDocument
        ' The PrintPage handler is attached to a new PrintDocument on every call, so each print
        ' job has exactly one handler.
        AddHandler pd.PrintPage, AddressOf Me.pd_PrintPage
        Dim printDialog1 As New PrintDialog()
        printDialog1.Document = pd
        ' Printing starts only when the user confirms with OK. Cancelling leaves the fonts built
        ' but prints nothing.
        Dim result As DialogResult = printDialog1.ShowDialog()
        If result = DialogResult.OK Then
            ' pd.Print raises PrintPage once. HasMorePages is never set, so the whole grid must
            ' fit on a single page.
            pd.Print()
        End If

    End Sub
    ''' <summary>
    ''' The page is drawn as a grid of identical labels, with tmpStNalN rows and tmpStNalV columns.
    ''' Each enabled item is drawn at the sheet margin, plus the cell pitch times the cell index,
    ''' plus the item's own offset. For example, with Levo 1, Sirina 7 and an item left offset of
    ''' 0,5, the item in column 2 lands at 1 + 2 × 7 + 0,5 = 15,5 cm, which is about 610 page units.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, _
                ByVal ev As System.Drawing.Printing.PrintPageEventArgs)


        'Pozicije za izpis
        Dim Tx0 As Single = 0
        ' Tx0 and Ty0 serve as the column and row indices in the loops below. Being Single, they
        ' multiply directly with the offsets in page units.
        Dim Ty0 As Single = 0

        'Razporeditev postavk na nalepki

        Dim VodLevo As Single = CmToPoints(tmpLevo)
        ' The margins and cell pitch are converted once per page. An empty or non-numeric setting
        ' makes CmToPoints throw here, before anything is drawn.
        Dim VodSirina As Single = CmToPoints(tmpSirina)
        Dim VodZgoraj As Single = CmToPoints(tmpZgoraj)
        Dim VodVisina As Single = CmToPoints(tmpVisina)

        'Enota

        Dim Enota As String

        ' The unit is used only on the type "5" label. A weight above 10 prints as millilitres,
        ' for example "750 ml", and 10 or less prints as litres, for example "0,75 l".
        If tmpTeza > 10 Then
            Enota = " ml"
        Else : Enota = " l"

        End If

        ' With a point position and centre alignment, DrawString centres the text horizontally on
        ' the x coordinate instead of starting there. Only the type "5" branch passes this format,
        ' so there the L offsets mark the centre of the text.
        Dim TextFormatAlign As New StringFormat
        TextFormatAlign.Alignment = StringAlignment.Center


        ' The loop bounds convert tmpStNalN and tmpStNalV to numbers. A count of 0 gives an empty
        ' loop and a blank page.
        For Ty0 = 0 To tmpStNalN - 1
            For Tx0 = 0 To tmpStNalV - 1
                Dim DatumTmp As String = tmpDatum


                ' Putting a dot in front lets the ".0" replacement strip a leading zero from the
                ' first part as well. For example, "12.05" goes ".12.05" → ".12. 5" → ". 12.  5" →
                ' ". 12. 5", and Mid then drops the added dot to give " 12. 5".
                DatumTmp = "." & DatumTmp
                DatumTmp = Replace(DatumTmp, ".0", ". ")
                DatumTmp = Replace(DatumTmp, ".", ". ")
                DatumTmp = Replace(DatumTmp, "  ", " ")
                ' Mid starts at character 2 and keeps at most 15 characters. The result keeps the
                ' space that followed the added dot, and any longer text is cut off.
                DatumTmp = Mid(DatumTmp, 2, 15)

                ' Each item is printed only when its P flag is exactly the string "1". Date, lot
                ' and type are drawn on every label type.
                If tmpDatumP = "1" Then
                    ev.Graphics.DrawString(DatumTmp, pisavaDatum, Brushes.Black, _
                    VodLevo + Tx0 * VodSirina + CmToPoints(tmpDatumL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpDatumV))
                End If

                If tmpLotP = "1" Then
                    ev.Graphics.DrawString(tmpLot, pisavaLot, Brushes.Black, _
                    VodLevo + Tx0 * VodSirina + CmToPoints(tmpLotL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpLotV))
                End If

                If tmpVrstaP = "1" Then
                    ev.Graphics.DrawString(tmpVrsta, pisavaVrsta, Brushes.Black, _
                    VodLevo + Tx0 * VodSirina + CmToPoints(tmpVrstaL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpVrstaV))
                End If

                ' Type "5" labels print alcohol as "vol %", the weight with the computed ml or l
                ' unit, and centred name, address, post and phone. All other types omit alcohol,
                ' always print the weight in grams and left-align the text.
                If tmpTipNalepke <> "5" Then

                    If tmpTezaP = "1" Then
                        ' Here the weight always carries " g", whatever its size. The Enota value
                        ' is not used in this branch.
                        ev.Graphics.DrawString(tmpTeza & " g", pisavaTeza, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpTezaL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpTezaV))
                    End If

                    If tmpNazivP = "1" Then
                        ev.Graphics.DrawString(tmpNaziv, pisavaNaziv, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpNazivL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpNazivV))
                    End If

                    If tmpNaslovP = "1" Then
                        ev.Graphics.DrawString(tmpNaslov, pisavaNaslov, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpNaslovL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpNaslovV))
                    End If

                    If tmpPostaP = "1" Then
                        ev.Graphics.DrawString(tmpPosta, pisavaPosta, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpPostaL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpPostaV))
                    End If

                    If tmpTelefonP = "1" Then
                        ev.Graphics.DrawString(tmpTelefon, pisavaTelefon, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpTelefonL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpTelefonV))
                    End If

                Else    ' * Če je tipNalepke = 5

                    ' Alcohol is printed only on type "5" labels. The value is shown as entered,
                    ' with " vol %" added.
                    If tmpAlkP = "1" Then
                        ev.Graphics.DrawString(tmpAlk & " vol %", pisavaAlk, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpAlkL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpAlkV))
                    End If

                    If tmpTezaP = "1" Then
                        ev.Graphics.DrawString(tmpTeza & Enota, pisavaTeza, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpTezaL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpTezaV))
                    End If

                    ' The same name offset that positions left-aligned text on other types marks
                    ' the centre point on type "5" labels.
                    If tmpNazivP = "1" Then
                        ev.Graphics.DrawString(tmpNaziv, pisavaNaziv, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpNazivL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpNazivV), TextFormatAlign)
                    End If

                    If tmpNaslovP = "1" Then
                        ev.Graphics.DrawString(tmpNaslov, pisavaNaslov, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpNaslovL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpNaslovV), TextFormatAlign)
                    End If

                    If tmpPostaP = "1" Then
                        ev.Graphics.DrawString(tmpPosta, pisavaPosta, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpPostaL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpPostaV), TextFormatAlign)
                    End If

                    If tmpTelefonP = "1" Then
                        ev.Graphics.DrawString(tmpTelefon, pisavaTelefon, Brushes.Black, _
                        VodLevo + Tx0 * VodSirina + CmToPoints(tmpTelefonL), VodZgoraj + Ty0 * VodVisina + CmToPoints(tmpTelefonV), TextFormatAlign)
                    End If

                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' Single.Parse throws on empty or non-numeric text, so every offset and size field used for
    ''' layout must hold a number. The validation handlers store commas, and the swap here is what
    ''' lets those values parse.
    ''' </summary>
    Public Function CmToPoints(ByVal Podatek As String) As Single
        ' Commas are swapped for dots because the text is read as a Single in the invariant
        ' culture, so "2,5" and "2.5" both read as 2.5 whatever the current culture.
        ' The factor is 100 / 2.54, so centimetres become hundredths of an inch, the default page
        ' unit of the printer Graphics. For example, 2,5 cm gives about 98.4 units.
        CmToPoints = Single.Parse(Replace(Podatek, ",", "."), Globalization.CultureInfo.InvariantCulture) * 39.3700787
    End Function
    ''' <summary>
    ''' Saving runs only Zapisi. The fonts and the print dialog are reached only through the print
    ''' button.
    ''' </summary>
    Private Sub Shrani_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Shrani.Click
        Zapisi()
    End Sub

End Class
