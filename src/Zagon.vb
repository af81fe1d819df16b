''' <summary>
''' Start-up form that makes sure five label settings files, podatki1.txt to podatki5.txt, exist in
''' the program's base directory, then lets the user pick one to print from. Load fills the shared
''' tmp fields with sample sender data. For each file it then either reads the file through Beri on
''' file number 1, or sets layout defaults and writes them through Pisi on file number 2. Pisi and
''' Beri walk one fixed field order, so a file is just that sequence of quoted values. Each label
''' button reloads its file into the shared fields, hides this form and opens a print form; five
''' buttons share three print form classes.
''' </summary>
Public Class Zagon

    ''' <summary>
    ''' Files are handled in order 1 to 5 and the shared fields are never reset between them. A
    ''' newly created file therefore takes its first eight data fields and tmpAlk from whatever was
    ''' last read or written; only the podatki4 and podatki5 branches override some of those. An
    ''' existing file is never rewritten here, so values stored in it survive restarts.
    ''' </summary>
    Private Sub Zagon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Beri default nastavitve
        tmpDatum = FormatDateTime(DateAdd(DateInterval.Year, 1, Now), DateFormat.ShortDate)
        tmpLot = "12345"
        tmpTeza = "900"
        tmpVrsta = "pomurski"
        tmpNaziv = "Naziv čebelarja"
        tmpNaslov = "Ulica in hišna številka"
        tmpPosta = "poštna številka in kraj"
        tmpTelefon = "telefonska številka"
        tmpAlk = "23"

        ' An existing file is read instead of being rewritten. Reading it replaces the sample data
        ' above with the stored values, and those then carry into any file created later in this
        ' method.
        If My.Computer.FileSystem.FileExists(System.AppDomain.CurrentDomain.BaseDirectory & "podatki1.txt") Then
            FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki1.txt", OpenMode.Input)
            Beri()
            FileClose(1)
        Else
            ' Output mode creates the file. It is opened as number 2 because Pisi writes only to
            ' that file number.
            FileOpen(2, System.AppDomain.CurrentDomain.BaseDirectory & "podatki1.txt", OpenMode.Output)
            ' Layout numbers are kept as text with a comma as decimal separator. WriteLine puts
            ' each string in quotes, which stops Input from splitting a value such as 0,6 at its
            ' comma when the file is read back.
            tmpZgoraj = "0,6"
            tmpLevo = "0,9"
            tmpVisina = "7,01"
            tmpSirina = "9,6"
            tmpStNalN = "4"
            tmpStNalV = "2"
            tmpDatumL = "2,6"
            tmpDatumV = "1,81"
            tmpDatumP = "1"
            tmpLotL = "5,7"
            tmpLotV = "1,51"
            tmpLotP = "1"
            tmpTezaL = "2,6"
            tmpTezaV = "2,1"
            tmpTezaP = "1"
            tmpVrstaL = "5"
            tmpVrstaV = "3"
            tmpVrstaP = "1"
            tmpNazivL = "2,4"
            tmpNazivV = "4,75"
            tmpNazivP = "1"
            tmpNaslovL = "2,4"
            tmpNaslovV = "5,05"
            tmpNaslovP = "1"
            tmpPostaL = "2,4"
            tmpPostaV = "5,35"
            tmpPostaP = "1"
            tmpTelefonL = "2,4"
            tmpTelefonV = "5,65"
            tmpTelefonP = "1"
            tmpDatumPis = "Times New Roman"
            tmpDatumVel = "9"
            tmpLotPis = "Times New Roman"
            tmpLotVel = "9"
            tmpTezaPis = "Times New Roman"
            tmpTezaVel = "18"
            tmpVrstaPis = "Times New Roman"
            tmpVrstaVel = "10"
            tmpNazivPis = "Times New Roman"
            tmpNazivVel = "10"
            tmpNaslovPis = "Times New Roman"
            tmpNaslovVel = "10"
            tmpPostaPis = "Times New Roman"
            tmpPostaVel = "10"
            tmpTelefonPis = "Times New Roman"
            tmpTelefonVel = "10"
            ' Label type stored in the file. Beri compares this value with 2 and 3 to choose
            ' fallback values for the last six fields.
            tmpTipNalepke = "1"
            tmpAlkL = "5,9"
            tmpAlkV = "1,4"
            tmpAlkP = "0"
            tmpAlkPis = "Times New Roman"
            tmpAlkVel = "9"
            ' A tmpVrsta1 of 0 with P set to 0 is the same six-value set that Beri falls back to
            ' for any type other than 2 and 3.
            tmpVrsta1 = "0"
            tmpVrsta1L = "1"
            tmpVrsta1V = "1"
            tmpVrsta1P = "0"
            tmpVrsta1Pis = "Times New Roman"
            tmpVrsta1Vel = "12"
            ' Writes all sixty-seven values in Pisi's order. FileClose flushes them before the
            ' next file is checked.
            Pisi()
            FileClose(2)
        End If

        'Update na podatki2.txt
        If My.Computer.FileSystem.FileExists(System.AppDomain.CurrentDomain.BaseDirectory & "podatki2.txt") Then
            ' Reads into the same shared fields, so a stored podatki2 replaces everything podatki1
            ' left behind, including the sender data.
            FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki2.txt", OpenMode.Input)
            Beri()
            FileClose(1)
        Else
            FileOpen(2, System.AppDomain.CurrentDomain.BaseDirectory & "podatki2.txt", OpenMode.Output)
            tmpZgoraj = "1,3"
            tmpLevo = "0,9"
            tmpVisina = "7,01"
            tmpSirina = "9,6"
            tmpStNalN = "4"
            tmpStNalV = "2"
            tmpDatumL = "2,8"
            tmpDatumV = "1,31"
            tmpDatumP = "1"
            tmpLotL = "5,4"
            tmpLotV = "1,11"
            tmpLotP = "1"
            tmpTezaL = "2,7"
            tmpTezaV = "1,6"
            tmpTezaP = "1"
            tmpVrstaL = "4,3"
            tmpVrstaV = "2,36"
            tmpVrstaP = "1"
            tmpNazivL = "2,75"
            tmpNazivV = "3,86"
            tmpNazivP = "1"
            tmpNaslovL = "2,75"
            tmpNaslovV = "4,11"
            tmpNaslovP = "1"
            tmpPostaL = "2,75"
            tmpPostaV = "4,36"
            tmpPostaP = "1"
            tmpTelefonL = "2,75"
            tmpTelefonV = "4,61"
            tmpTelefonP = "1"
            tmpDatumPis = "Times New Roman"
            tmpDatumVel = "9"
            tmpLotPis = "Times New Roman"
            tmpLotVel = "9"
            tmpTezaPis = "Times New Roman"
            tmpTezaVel = "18"
            tmpVrstaPis = "Times New Roman"
            tmpVrstaVel = "9"
            tmpNazivPis = "Times New Roman"
            tmpNazivVel = "9"
            tmpNaslovPis = "Times New Roman"
            tmpNaslovVel = "9"
            tmpPostaPis = "Times New Roman"
            tmpPostaVel = "9"
            tmpTelefonPis = "Times New Roman"
            tmpTelefonVel = "9"
            ' Type 2 differs from type 1 mainly in position values, smaller font sizes and a
            ' filled tmpVrsta1 block.
            tmpTipNalepke = "2"
            tmpAlkL = "5,9"
            tmpAlkV = "1,4"
            tmpAlkP = "0"
            tmpAlkPis = "Times New Roman"
            tmpAlkVel = "9"
            ' These six values equal Beri's fallback for type 2. A type 2 file that ends before
            ' its last six fields therefore reads back as if it had been created here.
            tmpVrsta1 = "cvetlični"
            tmpVrsta1L = "4,1"
            tmpVrsta1V = "2,8"
            tmpVrsta1P = "1"
            tmpVrsta1Pis = "Times New Roman"
            tmpVrsta1Vel = "18"
            Pisi()
            FileClose(2)
        End If

        'Update na podatki3.txt
        If My.Computer.FileSystem.FileExists(System.AppDomain.CurrentDomain.BaseDirectory & "podatki3.txt") Then
            FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki3.txt", OpenMode.Input)
            Beri()
            FileClose(1)
        Else
            ' Same create path as above. The shared data fields now hold either the sample values
            ' or those read from an earlier file.
            FileOpen(2, System.AppDomain.CurrentDomain.BaseDirectory & "podatki3.txt", OpenMode.Output)

            tmpZgoraj = "1,1"
            tmpLevo = "1,45"
            tmpVisina = "5,7"
            tmpSirina = "9,05"
            tmpStNalN = "5"
            tmpStNalV = "2"
            tmpDatumL = "2,7"
            tmpDatumV = "0,96"
            tmpDatumP = "1"
            tmpLotL = "5"
            tmpLotV = "1,01"
            tmpLotP = "1"
            tmpTezaL = "2,7"
            tmpTezaV = "1,2"
            tmpTezaP = "1"
            tmpVrstaL = "4,5"
            tmpVrstaV = "1,86"
            tmpVrstaP = "1"
            tmpNazivL = "2,4"
            tmpNazivV = "3,16"
            tmpNazivP = "1"
            tmpNaslovL = "2,4"
            tmpNaslovV = "3,41"
            tmpNaslovP = "1"
            tmpPostaL = "2,4"
            tmpPostaV = "3,66"
            tmpPostaP = "1"
            tmpTelefonL = "2,4"
            tmpTelefonV = "3,91"
            tmpTelefonP = "1"
            tmpDatumPis = "Times New Roman"
            tmpDatumVel = "9"
            tmpLotPis = "Times New Roman"
            tmpLotVel = "9"
            tmpTezaPis = "Times New Roman"
            tmpTezaVel = "18"
            tmpVrstaPis = "Times New Roman"
            tmpVrstaVel = "9"
            tmpNazivPis = "Times New Roman"
            tmpNazivVel = "9"
            tmpNaslovPis = "Times New Roman"
            tmpNaslovVel = "9"
            tmpPostaPis = "Times New Roman"
            tmpPostaVel = "9"
            tmpTelefonPis = "Times New Roman"
            tmpTelefonVel = "9"
            tmpTipNalepke = "3"
            tmpAlkL = "5,9"
            tmpAlkV = "1,4"
            tmpAlkP = "0"
            tmpAlkPis = "Times New Roman"
            tmpAlkVel = "9"
            ' Matches Beri's fallback for type 3, with 4,4 and 2,25 instead of the 4,1 and 2,8
            ' used for type 2.
            tmpVrsta1 = "cvetlični"
            tmpVrsta1L = "4,4"
            tmpVrsta1V = "2,25"
            tmpVrsta1P = "1"
            tmpVrsta1Pis = "Times New Roman"
            tmpVrsta1Vel = "18"

            Pisi()
            FileClose(2)
        End If

        'Update na podatki4.txt
        If My.Computer.FileSystem.FileExists(System.AppDomain.CurrentDomain.BaseDirectory & "podatki4.txt") Then
            FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki4.txt", OpenMode.Input)
            Beri()
            FileClose(1)
        Else
            FileOpen(2, System.AppDomain.CurrentDomain.BaseDirectory & "podatki4.txt", OpenMode.Output)

            ' Only this file is created with an empty tmpVrsta, and its tmpVrstaP below is 0. This
            ' is the only type created with 0 in that field.
            tmpVrsta = ""
            tmpZgoraj = "1,1"
            tmpLevo = "1,6"
            tmpVisina = "5,51"
            tmpSirina = "9"
            tmpStNalN = "5"
            tmpStNalV = "2"
            tmpDatumL = "0,6"
            tmpDatumV = "3,86"
            tmpDatumP = "1"
            tmpLotL = "0,2"
            tmpLotV = "4,36"
            tmpLotP = "1"
            tmpTezaL = "1,9"
            tmpTezaV = "4,05"
            tmpTezaP = "1"
            tmpVrstaL = "0,5"
            tmpVrstaV = "0,5"
            tmpVrstaP = "0"
            tmpNazivL = "0,4"
            tmpNazivV = "2,61"
            tmpNazivP = "1"
            tmpNaslovL = "0,4"
            tmpNaslovV = "2,86"
            tmpNaslovP = "1"
            tmpPostaL = "0,4"
            tmpPostaV = "3,11"
            tmpPostaP = "1"
            tmpTelefonL = "0,4"
            tmpTelefonV = "3,36"
            tmpTelefonP = "1"
            tmpDatumPis = "Times New Roman"
            tmpDatumVel = "9"
            tmpLotPis = "Times New Roman"
            tmpLotVel = "9"
            tmpTezaPis = "Times New Roman"
            tmpTezaVel = "18"
            tmpVrstaPis = "Times New Roman"
            tmpVrstaVel = "9"
            tmpNazivPis = "Times New Roman"
            tmpNazivVel = "9"
            tmpNaslovPis = "Times New Roman"
            tmpNaslovVel = "9"
            tmpPostaPis = "Times New Roman"
            tmpPostaVel = "9"
            tmpTelefonPis = "Times New Roman"
            tmpTelefonVel = "9"
            tmpTipNalepke = "4"
            tmpAlkL = "5,9"
            tmpAlkV = "1,4"
            tmpAlkP = "0"
            tmpAlkPis = "Times New Roman"
            tmpAlkVel = "9"
            tmpVrsta1 = "0"
            tmpVrsta1L = "1"
            tmpVrsta1V = "1"
            tmpVrsta1P = "0"
            tmpVrsta1Pis = "Times New Roman"
            tmpVrsta1Vel = "12"

            Pisi()
            FileClose(2)
        End If

        'Update na podatki5.txt
        If My.Computer.FileSystem.FileExists(System.AppDomain.CurrentDomain.BaseDirectory & "podatki5.txt") Then
            ' If podatki5 exists, its values are what remain in the shared fields when Load
            ' finishes.
            FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki5.txt", OpenMode.Input)
            Beri()
            FileClose(1)
        Else
            FileOpen(2, System.AppDomain.CurrentDomain.BaseDirectory & "podatki5.txt", OpenMode.Output)

            ' Type 5 overwrites tmpDatum and tmpVrsta with fixed words instead of the date and the
            ' variety. Further down it sets tmpAlkP to 1; types 1 to 4 are all created with 0 in
            ' that field.
            tmpDatum = "suhi"
            tmpVrsta = "ml"
            tmpZgoraj = "0,1"
            tmpLevo = "0,3"
            tmpVisina = "7,3"
            tmpSirina = "9,9"
            tmpStNalN = "4"
            tmpStNalV = "2"
            tmpDatumL = "5,9"
            tmpDatumV = "3,05"
            tmpDatumP = "1"
            tmpLotL = "7,4"
            tmpLotV = "2,76"
            tmpLotP = "1"
            tmpTezaL = "1,9"
            tmpTezaV = "2,5"
            tmpTezaP = "1"
            tmpVrstaL = "0,5"
            tmpVrstaV = "0,5"
            tmpVrstaP = "1"
            tmpNazivL = "5"
            tmpNazivV = "4,86"
            tmpNazivP = "1"
            tmpNaslovL = "5"
            tmpNaslovV = "5,16"
            tmpNaslovP = "1"
            tmpPostaL = "5"
            tmpPostaV = "5,46"
            tmpPostaP = "1"
            tmpTelefonL = "5"
            tmpTelefonV = "5,76"
            tmpTelefonP = "1"
            tmpDatumPis = "Times New Roman"
            tmpDatumVel = "18"
            tmpLotPis = "Times New Roman"
            tmpLotVel = "9"
            tmpTezaPis = "Times New Roman"
            tmpTezaVel = "18"
            tmpVrstaPis = "Times New Roman"
            tmpVrstaVel = "9"
            tmpNazivPis = "Times New Roman"
            tmpNazivVel = "9"
            tmpNaslovPis = "Times New Roman"
            tmpNaslovVel = "9"
            tmpPostaPis = "Times New Roman"
            tmpPostaVel = "9"
            tmpTelefonPis = "Times New Roman"
            tmpTelefonVel = "9"
            tmpTipNalepke = "5"
            tmpAlkL = "6,7"
            tmpAlkV = "2,46"
            tmpAlkP = "1"
            tmpAlkPis = "Times New Roman"
            tmpAlkVel = "9"
            tmpVrsta1 = "0"
            tmpVrsta1L = "1"
            tmpVrsta1V = "1"
            tmpVrsta1P = "0"
            tmpVrsta1Pis = "Times New Roman"
            tmpVrsta1Vel = "12"

            ' Whether this branch or the read branch ran, the shared fields now hold podatki5's
            ' values until a button reloads another file.
            Pisi()
            FileClose(2)
        End If

    End Sub

    ''' <summary>
    ''' Writes every shared field to file number 2 with one WriteLine each, so each value sits
    ''' quoted on its own line. The caller must open number 2 for output and close it afterwards.
    ''' This order is the file format: Beri reads the same positions, so any field added, removed or
    ''' moved must change in both methods at the same place.
    ''' </summary>
    Sub Pisi()
        WriteLine(2, tmpDatum)
        WriteLine(2, tmpLot)
        WriteLine(2, tmpTeza)
        WriteLine(2, tmpVrsta)
        WriteLine(2, tmpNaziv)
        WriteLine(2, tmpNaslov)
        WriteLine(2, tmpPosta)
        WriteLine(2, tmpTelefon)
        WriteLine(2, tmpZgoraj)
        WriteLine(2, tmpLevo)
        WriteLine(2, tmpVisina)
        WriteLine(2, tmpSirina)
        WriteLine(2, tmpStNalN)
        WriteLine(2, tmpStNalV)
        WriteLine(2, tmpDatumL)
        WriteLine(2, tmpDatumV)
        WriteLine(2, tmpDatumP)
        WriteLine(2, tmpLotL)
        WriteLine(2, tmpLotV)
        WriteLine(2, tmpLotP)
        WriteLine(2, tmpTezaL)
        WriteLine(2, tmpTezaV)
        WriteLine(2, tmpTezaP)
        WriteLine(2, tmpVrstaL)
        WriteLine(2, tmpVrstaV)
        WriteLine(2, tmpVrstaP)
        WriteLine(2, tmpNazivL)
        WriteLine(2, tmpNazivV)
        WriteLine(2, tmpNazivP)
        WriteLine(2, tmpNaslovL)
        WriteLine(2, tmpNaslovV)
        WriteLine(2, tmpNaslovP)
        WriteLine(2, tmpPostaL)
        WriteLine(2, tmpPostaV)
        WriteLine(2, tmpPostaP)
        WriteLine(2, tmpTelefonL)
        WriteLine(2, tmpTelefonV)
        WriteLine(2, tmpTelefonP)
        WriteLine(2, tmpDatumPis)
        WriteLine(2, tmpDatumVel)
        WriteLine(2, tmpLotPis)
        WriteLine(2, tmpLotVel)
        WriteLine(2, tmpTezaPis)
        WriteLine(2, tmpTezaVel)
        WriteLine(2, tmpVrstaPis)
        WriteLine(2, tmpVrstaVel)
        WriteLine(2, tmpNazivPis)
        WriteLine(2, tmpNazivVel)
        WriteLine(2, tmpNaslovPis)
        WriteLine(2, tmpNaslovVel)
        WriteLine(2, tmpPostaPis)
        WriteLine(2, tmpPostaVel)
        WriteLine(2, tmpTelefonPis)
        WriteLine(2, tmpTelefonVel)
        WriteLine(2, tmpTipNalepke)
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
    End Sub

    ''' <summary>
    ''' Fills the shared fields from file number 1 in Pisi's order; the caller opens and closes that
    ''' number. The first sixty-one values are read unconditionally, so a file that ends earlier
    ''' makes Input raise an error. The last six are optional, so files written without them still
    ''' load.
    ''' </summary>
    Sub Beri()
        Input(1, tmpDatum)
        Input(1, tmpLot)
        Input(1, tmpTeza)
        Input(1, tmpVrsta)
        Input(1, tmpNaziv)
        Input(1, tmpNaslov)
        Input(1, tmpPosta)
        Input(1, tmpTelefon)
        Input(1, tmpZgoraj)
        Input(1, tmpLevo)
        Input(1, tmpVisina)
        Input(1, tmpSirina)
        Input(1, tmpStNalN)
        Input(1, tmpStNalV)
        Input(1, tmpDatumL)
        Input(1, tmpDatumV)
        Input(1, tmpDatumP)
        Input(1, tmpLotL)
        Input(1, tmpLotV)
        Input(1, tmpLotP)
        Input(1, tmpTezaL)
        Input(1, tmpTezaV)
        Input(1, tmpTezaP)
        Input(1, tmpVrstaL)
        Input(1, tmpVrstaV)
        Input(1, tmpVrstaP)
        Input(1, tmpNazivL)
        Input(1, tmpNazivV)
        Input(1, tmpNazivP)
        Input(1, tmpNaslovL)
        Input(1, tmpNaslovV)
        Input(1, tmpNaslovP)
        Input(1, tmpPostaL)
        Input(1, tmpPostaV)
        Input(1, tmpPostaP)
        Input(1, tmpTelefonL)
        Input(1, tmpTelefonV)
        Input(1, tmpTelefonP)
        Input(1, tmpDatumPis)
        Input(1, tmpDatumVel)
        Input(1, tmpLotPis)
        Input(1, tmpLotVel)
        Input(1, tmpTezaPis)
        Input(1, tmpTezaVel)
        Input(1, tmpVrstaPis)
        Input(1, tmpVrstaVel)
        Input(1, tmpNazivPis)
        Input(1, tmpNazivVel)
        Input(1, tmpNaslovPis)
        Input(1, tmpNaslovVel)
        Input(1, tmpPostaPis)
        Input(1, tmpPostaVel)
        Input(1, tmpTelefonPis)
        Input(1, tmpTelefonVel)
        Input(1, tmpTipNalepke)
        Input(1, tmpAlk)
        Input(1, tmpAlkL)
        Input(1, tmpAlkV)
        Input(1, tmpAlkP)
        Input(1, tmpAlkPis)
        Input(1, tmpAlkVel)
        ' A file that ends right after tmpAlkVel has no tmpVrsta1 block, so defaults are supplied.
        ' Types 2 and 3 then get the values that Zagon_Load writes when it creates those files.
        ' Example: a type 3 file ending here gets cvetlični at 4,4 and 2,25 with size 18.
        If EOF(1) Then
            tmpVrsta1 = "0"
            tmpVrsta1L = "1"
            tmpVrsta1V = "1"
            tmpVrsta1P = "0"
            tmpVrsta1Pis = "Times New Roman"
            tmpVrsta1Vel = "12"
            ' The string field is compared with an Integer, so the text is converted to a number
            ' first; a stored "2" matches.
            If tmpTipNalepke = 2 Then
                tmpVrsta1 = "cvetlični"
                tmpVrsta1L = "4,1"
                tmpVrsta1V = "2,8"
                tmpVrsta1P = "1"
                tmpVrsta1Pis = "Times New Roman"
                tmpVrsta1Vel = "18"
            End If
            If tmpTipNalepke = 3 Then
                tmpVrsta1 = "cvetlični"
                tmpVrsta1L = "4,4"
                tmpVrsta1V = "2,25"
                tmpVrsta1P = "1"
                tmpVrsta1Pis = "Times New Roman"
                tmpVrsta1Vel = "18"
            End If
        Else
            ' These six are read only when data remains after tmpAlkVel. A partial block that ends
            ' inside these six makes Input fail, just as in the required part.
            Input(1, tmpVrsta1)
            Input(1, tmpVrsta1L)
            Input(1, tmpVrsta1V)
            Input(1, tmpVrsta1P)
            Input(1, tmpVrsta1Pis)
            Input(1, tmpVrsta1Vel)
            ' A stored size of 0 resets the whole block to the same defaults used above for types
            ' other than 2 and 3. For example, a file holding 0 in this position reads back with
            ' size 12 and P set to 0.
            If tmpVrsta1Vel = "0" Then
                tmpVrsta1 = "0"
                tmpVrsta1L = "1"
                tmpVrsta1V = "1"
                tmpVrsta1P = "0"
                tmpVrsta1Pis = "Times New Roman"
                tmpVrsta1Vel = "12"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Application.Exit closes every open form and ends the message loop, not just this window.
    ''' </summary>
    Private Sub Zapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zapri.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' This form is hidden rather than closed, so it and the shared fields it loaded stay in memory
    ''' while the help form is shown.
    ''' </summary>
    Private Sub Pomoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pomoc.Click
        Me.Hide()
        Dim pomoc As New Pomoc
        pomoc.Show()
    End Sub

    ''' <summary>
    ''' Loads podatki1 before the print form is created, so the shared fields already hold this
    ''' label's layout and data when izpis is constructed. FileOpen in input mode expects the file
    ''' to exist; Zagon_Load creates it at start-up if it is missing.
    ''' </summary>
    Private Sub Velike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Velike.Click
        FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki1.txt", OpenMode.Input)
        Beri()
        FileClose(1)
        Me.Hide()
        Dim izpis1 As New izpis
        izpis1.Show()
    End Sub

    ''' <summary>
    ''' Same steps with podatki2. The three handlers that open izpis differ only in the file they
    ''' read.
    ''' </summary>
    Private Sub Srednje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Srednje.Click
        FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki2.txt", OpenMode.Input)
        Beri()
        FileClose(1)
        Me.Hide()
        Dim izpis2 As New izpis
        izpis2.Show()
    End Sub

    ''' <summary>
    ''' Same steps with podatki3, again opening an izpis form.
    ''' </summary>
    Private Sub Male_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Male.Click
        FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki3.txt", OpenMode.Input)
        Beri()
        FileClose(1)
        Me.Hide()
        Dim izpis3 As New izpis
        izpis3.Show()
    End Sub

    ''' <summary>
    ''' podatki4 is read the same way, but this handler opens izpisO instead of izpis.
    ''' </summary>
    Private Sub Obesanke_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obesanke.Click
        FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki4.txt", OpenMode.Input)
        Beri()
        FileClose(1)
        Me.Hide()
        Dim izpis4 As New izpisO
        izpis4.Show()
    End Sub

    ''' <summary>
    ''' podatki5 is read the same way, but this handler opens izpisMP. As in the other handlers,
    ''' this form is hidden and not closed.
    ''' </summary>
    Private Sub Liker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Liker.Click
        FileOpen(1, System.AppDomain.CurrentDomain.BaseDirectory & "podatki5.txt", OpenMode.Input)
        Beri()
        FileClose(1)

        Me.Hide()
        Dim izpis5 As New izpisMP
        izpis5.Show()
    End Sub
End Class
