' Saves the label layout shown on the izpis form to a text file and converts centimetre entries
' into printer units. The save button calls Zapisi. Zapisi copies each field's text, position,
' size, font and check state into the tmp variables. It then writes the same values in a fixed
' order to one of five data files, chosen by tmpTipNalepke. File number 2 is opened and closed
' inside that one call, so no other code may hold that number open while it runs.
Imports System
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrinterSettings
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Runtime.InteropServices


Partial Class izpis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a centimetre string into hundredths of an inch, e.g. "2.5" gives 2.5 * 39.3700787 =
    ''' 98.43. A comma is swapped for a dot and the text is read in the invariant culture, so "2,5"
    ''' and "2.5" give 2.5 under any culture. Text that is not a number makes the conversion throw.
    ''' </summary>
    Public Function CmToPoints(ByVal Podatek As String) As Single
        CmToPoints = Single.Parse(Replace(Podatek, ",", "."), Globalization.CultureInfo.InvariantCulture) * 39.3700787 ' prepiše string v single
    End Function

    ''' <summary>
    ''' All the saving is in Zapisi, which is Public, so other code can save the same way without a
    ''' click.
    ''' </summary>
    Private Sub Shrani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Shrani.Click 'Zapisovanje podatkov v datoteko
        Zapisi()
    End Sub

    ''' <summary>
    ''' Requires tmpTipNalepke to be 1 to 5. Any other value opens no file, and the first WriteLine
    ''' to file number 2 then throws.
    ''' </summary>
    Public Sub Zapisi()
        Dim cntrl As Control
        ' The shared flag is stored as the string "0" rather than a number, and is reset at the
        ' start of every save.
        tmpSprememba = "0"

        ' Controls lists only controls placed directly on the form, so this loop does not recolour
        ' controls nested inside panels or group boxes.
        For Each cntrl In Controls ' setta vse labele na črno, da se ne ponavljajo
            cntrl.ForeColor = Color.Black
        Next

        ' Vrsta and Vrsta1 are turned black again explicitly, in addition to the loop.
        Vrsta.ForeColor = Color.Black
        Vrsta1.ForeColor = Color.Black

        ' This runs after the loop, so Datum ends up red even though the loop just made every
        ' top-level control black.
        Datum.ForeColor = Color.Red

        ' Each label type has its own file, for example type 3 writes podatki3.txt in the
        ' program's base directory.
        If tmpTipNalepke = 1 Then
            ' OpenMode.Output replaces any existing file, so each save rewrites the whole file
            ' rather than appending to it.
            FileOpen(2, AppDomain.CurrentDomain.BaseDirectory & "podatki1.txt", OpenMode.Output)
        End If

        If tmpTipNalepke = 2 Then
            FileOpen(2, AppDomain.CurrentDomain.BaseDirectory & "podatki2.txt", OpenMode.Output)
        End If

        If tmpTipNalepke = 3 Then
            FileOpen(2, AppDomain.CurrentDomain.BaseDirectory & "podatki3.txt", OpenMode.Output)
        End If

        If tmpTipNalepke = 4 Then
            FileOpen(2, AppDomain.CurrentDomain.BaseDirectory & "podatki4.txt", OpenMode.Output)
        End If

        If tmpTipNalepke = 5 Then
            FileOpen(2, AppDomain.CurrentDomain.BaseDirectory & "podatki5.txt", OpenMode.Output)
        End If

        ' The tmp copies keep the values in shared state after the save, so other code can use
        ' them without reading the controls.
        tmpDatum = Datum.Text
        tmpLot = Lot.Text
        tmpTeza = Teza.Text
        tmpVrsta = Vrsta.Text
        tmpNaziv = Naziv.Text
        tmpNaslov = Naslov.Text
        tmpPosta = Posta.Text
        tmpTelefon = Telefon.Text
        tmpZgoraj = Zgoraj.Text
        tmpLevo = Levo.Text
        tmpVisina = Visina.Text
        tmpSirina = Sirina.Text
        tmpStNalN = StNalN.Text
        tmpStNalV = StNalV.Text

        tmpDatumL = DatumL.Text
        tmpDatumV = DatumV.Text
        tmpDatumP = DatumP.Checked

        tmpLotL = LotL.Text
        tmpLotV = LotV.Text
        tmpLotP = LotP.Checked

        tmpTezaL = TezaL.Text
        tmpTezaV = TezaV.Text
        tmpTezaP = TezaP.Checked

        tmpVrstaL = VrstaL.Text
        tmpVrstaV = VrstaV.Text
        tmpVrstaP = VrstaP.Checked

        tmpNazivL = NazivL.Text
        tmpNazivV = NazivV.Text
        tmpNazivP = NazivP.Checked

        tmpNaslovL = NaslovL.Text
        tmpNaslovV = NaslovV.Text
        tmpNaslovP = NaslovP.Checked

        tmpPostaL = PostaL.Text
        tmpPostaV = PostaV.Text
        tmpPostaP = PostaP.Checked

        tmpTelefonL = TelefonL.Text
        tmpTelefonV = TelefonV.Text
        tmpTelefonP = TelefonP.Checked

        tmpDatumPis = DatumPis.Text
        tmpDatumVel = DatumVel.Text

        tmpLotPis = LotPis.Text
        tmpLotVel = LotVel.Text

        tmpTezaPis = TezaPis.Text
        tmpTezaVel = TezaVel.Text

        tmpVrstaPis = VrstaPis.Text
        tmpVrstaVel = VrstaVel.Text

        tmpNazivPis = NazivPis.Text
        tmpNazivVel = NazivVel.Text

        tmpNaslovPis = NaslovPis.Text
        tmpNaslovVel = NaslovVel.Text

        tmpPostaPis = PostaPis.Text
        tmpPostaVel = PostaVel.Text

        tmpTelefonPis = TelefonPis.Text
        tmpTelefonVel = TelefonVel.Text

        tmpAlk = Alk.Text

        tmpAlkL = AlkL.Text
        tmpAlkV = AlkV.Text
        tmpAlkP = AlkP.Checked

        tmpAlkPis = AlkPis.Text
        tmpAlkVel = AlkVel.Text

        tmpVrsta1 = Vrsta1.Text

        tmpVrsta1L = Vrsta1L.Text
        tmpVrsta1V = Vrsta1V.Text
        tmpVrsta1P = Vrsta1P.Checked

        tmpVrsta1Pis = Vrsta1Pis.Text
        tmpVrsta1Vel = Vrsta1Vel.Text


        ' The order of these writes is the file format, with one value per line and no names.
        ' Reading the file back must follow exactly this order, and adding a field anywhere but
        ' the end shifts every later value.
        WriteLine(2, Datum.Text)
        WriteLine(2, Lot.Text)
        WriteLine(2, Teza.Text)
        WriteLine(2, Vrsta.Text)
        WriteLine(2, Naziv.Text)
        WriteLine(2, Naslov.Text)
        WriteLine(2, Posta.Text)
        WriteLine(2, Telefon.Text)
        WriteLine(2, Zgoraj.Text)
        WriteLine(2, Levo.Text)
        WriteLine(2, Visina.Text)
        WriteLine(2, Sirina.Text)
        WriteLine(2, StNalN.Text)
        WriteLine(2, StNalV.Text)
        WriteLine(2, DatumL.Text)
        WriteLine(2, DatumV.Text)
        ' WriteLine stores a Boolean as #TRUE# or #FALSE# and a string in double quotes. Text read
        ' back with Input returns the original values.
        WriteLine(2, DatumP.Checked)
        WriteLine(2, LotL.Text)
        WriteLine(2, LotV.Text)
        WriteLine(2, LotP.Checked)
        WriteLine(2, TezaL.Text)
        WriteLine(2, TezaV.Text)
        WriteLine(2, TezaP.Checked)
        WriteLine(2, VrstaL.Text)
        WriteLine(2, VrstaV.Text)
        WriteLine(2, VrstaP.Checked)
        WriteLine(2, NazivL.Text)
        WriteLine(2, NazivV.Text)
        WriteLine(2, NazivP.Checked)
        WriteLine(2, NaslovL.Text)
        WriteLine(2, NaslovV.Text)
        WriteLine(2, NaslovP.Checked)
        WriteLine(2, PostaL.Text)
        WriteLine(2, PostaV.Text)
        WriteLine(2, PostaP.Checked)
        WriteLine(2, TelefonL.Text)
        WriteLine(2, TelefonV.Text)
        WriteLine(2, TelefonP.Checked)
        WriteLine(2, DatumPis.Text)
        WriteLine(2, DatumVel.Text)
        WriteLine(2, LotPis.Text)
        WriteLine(2, LotVel.Text)
        WriteLine(2, TezaPis.Text)
        WriteLine(2, TezaVel.Text)
        WriteLine(2, VrstaPis.Text)
        WriteLine(2, VrstaVel.Text)
        WriteLine(2, NazivPis.Text)
        WriteLine(2, NazivVel.Text)
        WriteLine(2, NaslovPis.Text)
        WriteLine(2, NaslovVel.Text)
        WriteLine(2, PostaPis.Text)
        WriteLine(2, PostaVel.Text)
        WriteLine(2, TelefonPis.Text)
        WriteLine(2, TelefonVel.Text)
        ' The label type is the 55th value, after the 54 values written straight from the
        ' controls.
        WriteLine(2, tmpTipNalepke)
        ' These values come from the tmp copies made above rather than from the controls, but they
        ' hold the same values taken during this call.
        WriteLine(2, tmpAlk)
        WriteLine(2, tmpAlkL)
        WriteLine(2, tmpAlkV)
        WriteLine(2, tmpAlkP)
        WriteLine(2, tmpAlkPis)
        WriteLine(2, tmpAlkVel)
        WriteLine(2, tmpVrsta1)
        WriteLine(2, tmpVrsta1L)
        WriteLine(2, tmpVrsta1V)
        WriteLine(2, tmpVrsta1P)
        WriteLine(2, tmpVrsta1Pis)
        WriteLine(2, tmpVrsta1Vel)

        ' Closing flushes the data and frees file number 2 for the next save.
        FileClose(2)
    End Sub

End Class
