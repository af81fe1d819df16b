' Checks the label-layout inputs on this form and prints a grid of identical labels from the
' stored tmp values. Each layout text box is checked on Validated through KontrStevilk. That
' method colours the box red, blue or black against its stored tmp value and sets tmpSprememba
' when the text differs. Pressing Enter in any field is turned into Tab, so focus moves on and
' validation fires. The Izpis button runs Zapisi and then Printing, which builds the fonts and
' shows a print dialog. pd_PrintPage then draws every enabled field in each cell of a
' rows-by-columns grid, converting all centimetre values with CmToPoints.
Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing


Partial Friend Class izpisMP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Alk offset boxes: AlkV is the vertical offset and AlkL the horizontal one. KontrStevilk
    ''' checks each against tmpAlkV and tmpAlkL, the values pd_PrintPage adds to each label's origin
    ''' when placing the alcohol line.
    ''' </summary>
    Protected Friend WithEvents AlkV As System.Windows.Forms.TextBox
    Protected Friend WithEvents AlkL As System.Windows.Forms.TextBox

#Region "KontrolaVnosa"
    ''' <summary>
    ''' tmpStNalN is the upper bound of the outer, vertical loop in pd_PrintPage, so this box must
    ''' hold a whole count. KontrStevilk runs first and sets the colour and change flag; the checks
    ''' after it only add a message and refocus.
    ''' </summary>
    Private Sub StNalN_Validated(sender As Object, e As System.EventArgs) Handles StNalN.Validated
        KontrStevilk("StNalN", tmpStNalN)

        If StNalN.Text.Contains(".") = True Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
        ' A comma means a fractional count, which CDbl would accept as a loop bound, so it is
        ' rejected here. Focus goes back to the box so the user corrects it before moving on.
        If StNalN.Text.Contains(",") = True Then
            MsgBox("V polju StNalN je dovoljen vpis celih števil, brez decimalne vejice ali pike.")
            StNalN.ForeColor = Color.Red
            StNalN.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The column-count twin of StNalN_Validated: tmpStNalV bounds the inner, horizontal loop in
    ''' pd_PrintPage. The same comma and dot checks apply.
    ''' </summary>
    Private Sub StNalv_Validated(sender As Object, e As System.EventArgs) Handles StNalV.Validated
        KontrStevilk("StNalV", tmpStNalV)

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

    ''' <summary>
    ''' Each L/V pair from here on is a horizontal and a vertical offset in centimetres inside one
    ''' label. pd_PrintPage passes the matching tmp value through CmToPoints and adds it to the cell
    ''' origin, so each must stay numeric.
    ''' </summary>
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
    ''' Finds the control by its name in Me.Controls, so Ime must match a control placed directly on
    ''' the form. The colour encodes the state: red means not numeric, blue means changed from
    ''' TmpIme, black means unchanged.
    ''' </summary>
    Public Sub KontrStevilk(ByRef Ime As String, ByVal TmpIme As String)
        ' Dots are rewritten to commas in the box itself before testing, so a value typed as 2.5
        ' is kept as 2,5. CmToPoints turns the comma back into a dot when the value is printed.
        Me.Controls(Ime).Text = Me.Controls(Ime).Text.Replace(".", ",")
        If Not IsNumeric(Me.Controls(Ime).Text) Then
            Me.Controls(Ime).ForeColor = Color.Red
        ElseIf Me.Controls(Ime).Text <> TmpIme Then
            Me.Controls(Ime).ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            Me.Controls(Ime).ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' The same change tracking as KontrStevilk but without the numeric test, so any text turns the
    ''' box blue or black and never red. It still rewrites dots to commas.
    ''' </summary>
    Public Sub KontrTekst(ByRef Ime As String, ByVal TmpIme As String)
        Me.Controls(Ime).Text = Me.Controls(Ime).Text.Replace(".", ",")
        If Me.Controls(Ime).Text <> TmpIme Then
            Me.Controls(Ime).ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            Me.Controls(Ime).ForeColor = Color.Black
        End If
    End Sub
#End Region

#Region "KeyPressEvents"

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
    ''' Shared by every KeyPress handler above. Enter sends a Tab keystroke, moving focus to the
    ''' next control in tab order, which in turn raises Validated on the box being left. e.Handled
    ''' is not set, so the Enter character itself is still delivered to the box.
    ''' </summary>
    Sub EnterVTab(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (e.KeyChar = ChrW(Keys.Enter)) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Zapisi runs before Printing, so it is called on every print. Shrani_Click calls it alone,
    ''' without printing.
    ''' </summary>
    Private Sub Izpis_Click(sender As Object, e As EventArgs) Handles Izpis.Click
        Zapisi()
        Printing()
    End Sub

    ''' <summary>
    ''' Builds a fresh PrintDocument each time and wires pd_PrintPage to it. pd_PrintPage reads the
    ''' font fields set here, so they must be created before pd.Print.
    ''' </summary>
    Public Sub Printing()
        Dim pd As New PrintDocument()
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        Dim pdo As New PrintDialog()
        pdo.Document = pd
        printFont = New Font("Arial", 10)
        pisavaTNR10 = New Font("Times New Roman", 10)
        pisavaTNR9 = New Font("Times New Roman", 9)
        pisavaTNR18 = New Font("Times New Roman", 18)
        ' Each field's font takes its family name from tmp...Pis and its size from tmp...Vel. A
        ' size that cannot convert to Single throws here, before the dialog appears. The fonts are
        ' built even if the dialog is then cancelled.
        pisavaDatum = New Font(tmpDatumPis, tmpDatumVel)
        pisavaAlk = New Font(tmpAlkPis, tmpAlkVel)
        pisavaLot = New Font(tmpLotPis, tmpLotVel)
        pisavaTeza = New Font(tmpTezaPis, tmpTezaVel)
        pisavaVrsta = New Font(tmpVrstaPis, tmpVrstaVel)
        pisavaNaziv = New Font(tmpNazivPis, tmpNazivVel)
        pisavaNaslov = New Font(tmpNaslovPis, tmpNaslovVel)
        pisavaPosta = New Font(tmpPostaPis, tmpPostaVel)
        pisavaTelefon = New Font(tmpTelefonPis, tmpTelefonVel)
        ' Print is called only when the dialog returns OK. It raises PrintPage, and pd_PrintPage
        ' draws the whole sheet.
        Dim pdresult As DialogResult = pdo.ShowDialog()
        If pdresult = DialogResult.OK Then
            pd.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws a grid of tmpStNalN rows by tmpStNalV columns on one page, since HasMorePages is never
    ''' set; cells beyond the page edge are simply cut off. A count of 0 leaves the loops empty and
    ''' prints a blank page.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim i, j As Single
        i = 0
        j = 0
        Dim DatumTmp As String
        ' Margins and cell size come in centimetres and are converted once per page. Each cell's
        ' origin is then (LevoP + i*SirinaP, ZgorajP + j*VisinaP). For example, Levo 1 and Sirina
        ' 7 put column i=2 at 15 cm, which is 590.55 units.
        Dim LevoP As Single = CmToPoints(tmpLevo)
        Dim SirinaP As Single = CmToPoints(tmpSirina)
        Dim ZgorajP As Single = CmToPoints(tmpZgoraj)
        Dim VisinaP As Single = CmToPoints(tmpVisina)
        ' With Center alignment and a point origin, DrawString centres the text on the x
        ' coordinate. So for the centred fields the L offset marks the middle of the line, not its
        ' left edge.
        Dim formatSredina As New StringFormat()
        formatSredina.Alignment = StringAlignment.Center

        ' j walks the rows, moving down by VisinaP, and i walks the columns, moving right by
        ' SirinaP. CDbl accepts a comma count, and a non-numeric count throws.
        For j = 0 To CDbl(tmpStNalN) - 1
            For i = 0 To CDbl(tmpStNalV) - 1
                ' The value is rebuilt on every cell although it does not depend on i or j. A
                ' leading dot is added so the first part is handled like the later ones, and Mid
                ' then drops that dot.
                DatumTmp = tmpDatum
                DatumTmp = "." & DatumTmp
                ' Trace for 07.08.12: it becomes .07.08.12, then . 7. 8.12, then .  7.  8. 12.
                ' Collapsing the double spaces gives . 7. 8. 12, and Mid from position 2 leaves "
                ' 7. 8. 12", still with a leading space. At most 15 characters are kept.
                DatumTmp = Replace(DatumTmp, ".0", ". ")
                DatumTmp = Replace(DatumTmp, ".", ". ")
                DatumTmp = Replace(DatumTmp, "  ", " ")
                DatumTmp = Mid(DatumTmp, 2, 15)
                ' A field is printed only when its P flag is exactly "1". Every other value,
                ' including an empty one, skips it.
                If tmpDatumP = "1" Then ev.Graphics.DrawString(DatumTmp, pisavaDatum, Brushes.Black, LevoP + i * SirinaP + CmToPoints(tmpDatumL), ZgorajP + j * VisinaP + CmToPoints(tmpDatumV))
                If tmpLotP = "1" Then ev.Graphics.DrawString(tmpLot, pisavaLot, Brushes.Black, LevoP + i * SirinaP + CmToPoints(tmpLotL), ZgorajP + j * VisinaP + CmToPoints(tmpLotV))
                ' " vol. %" is appended to the alcohol value as it is drawn, so the box holds only
                ' the number.
                If tmpAlkP = "1" Then ev.Graphics.DrawString(tmpAlk & " vol. %", pisavaAlk, Brushes.Black, LevoP + i * SirinaP + CmToPoints(tmpAlkL), ZgorajP + j * VisinaP + CmToPoints(tmpAlkV))
                ' The Teza line prints tmpTeza, a space and tmpVrsta in the Teza font. Vrsta has
                ' no placement of its own.
                If tmpTezaP = "1" Then ev.Graphics.DrawString(tmpTeza & " " & tmpVrsta, pisavaTeza, Brushes.Black, LevoP + i * SirinaP + CmToPoints(tmpTezaL), ZgorajP + j * VisinaP + CmToPoints(tmpTezaV))
                ' This line and the three after it pass formatSredina, so their text is centred on
                ' the L offset, while the lines above are left-aligned.
                If tmpNazivP = "1" Then ev.Graphics.DrawString(tmpNaziv, pisavaNaziv, Brushes.Black, LevoP + i * SirinaP + CmToPoints(tmpNazivL), ZgorajP + j * VisinaP + CmToPoints(tmpNazivV), formatSredina)
                If tmpNaslovP = "1" Then ev.Graphics.DrawString(tmpNaslov, pisavaNaslov, Brushes.Black, LevoP + i * SirinaP + CmToPoints(tmpNaslovL), ZgorajP + j * VisinaP + CmToPoints(tmpNaslovV), formatSredina)
                If tmpPostaP = "1" Then ev.Graphics.DrawString(tmpPosta, pisavaPosta, Brushes.Black, LevoP + i * SirinaP + CmToPoints(tmpPostaL), ZgorajP + j * VisinaP + CmToPoints(tmpPostaV), formatSredina)
                If tmpTelefonP = "1" Then ev.Graphics.DrawString(tmpTelefon, pisavaTelefon, Brushes.Black, LevoP + i * SirinaP + CmToPoints(tmpTelefonL), ZgorajP + j * VisinaP + CmToPoints(tmpTelefonV), formatSredina)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Multiplying by 39.3700787 turns centimetres into hundredths of an inch, the unit a print
    ''' page's Graphics uses by default. So 2.54 gives 100.
    ''' </summary>
    Function CmToPoints(ByVal Podatek As String) As Single
        ' Commas become dots and the text is read in the invariant culture, so a decimal comma or
        ' dot gives the same value under any culture. A value that is not numeric throws here.
        Return Single.Parse(Replace(Podatek, ",", "."), Globalization.CultureInfo.InvariantCulture) * 39.3700787
    End Function

    ''' <summary>
    ''' Saves without printing.
    ''' </summary>
    Private Sub Shrani_Click(sender As Object, e As EventArgs) Handles Shrani.Click
        Zapisi()
    End Sub

End Class
