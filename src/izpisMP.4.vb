' Tracks edits on the form's input controls against previously stored values, and limits which
' entries some of them accept. Each list control's SelectedValueChanged handler passes the
' control's name and its matching tmp field to SpremIzbor. SpremIzbor colours the control blue and
' sets tmpSprememba to "1" when the text differs, or black when it matches. The Validated handlers
' pass the four text fields to KontrTekst in the same way. The TextChanged handlers on the *Vel
' controls accept only a fixed set of number strings, and otherwise warn and restore the stored
' value, so the tmp fields must hold the starting values before the user edits anything.
Partial Friend Class izpisMP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every SelectedValueChanged handler below follows this pattern, passing the control's name as
    ''' a string plus the tmp field with its starting value. The string must match the control's
    ''' Name exactly, or the lookup in SpremIzbor finds nothing.
    ''' </summary>
    Private Sub Datum_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datum.SelectedValueChanged
        Call SpremIzbor("Datum", tmpDatum)
    End Sub

    Private Sub Vrsta_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta.SelectedValueChanged
        Call SpremIzbor("Vrsta", tmpVrsta)
    End Sub

    Private Sub DatumPis_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatumPis.SelectedValueChanged
        Call SpremIzbor("DatumPis", tmpDatumPis)
    End Sub

    Private Sub DatumVel_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatumVel.SelectedValueChanged
        Call SpremIzbor("DatumVel", tmpDatumVel)
    End Sub

    Private Sub LotPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotPis.SelectedValueChanged
        Call SpremIzbor("LotPis", tmpLotPis)
    End Sub

    Private Sub LotVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotVel.SelectedValueChanged
        Call SpremIzbor("LotVel", tmpLotVel)
    End Sub

    Private Sub TezaPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaPis.SelectedValueChanged
        Call SpremIzbor("TezaPis", tmpTezaPis)
    End Sub

    Private Sub TezaVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaVel.SelectedValueChanged
        Call SpremIzbor("TezaVel", tmpTezaVel)
    End Sub

    Private Sub AlkPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkPis.SelectedValueChanged
        Call SpremIzbor("AlkPis", tmpAlkPis)
    End Sub

    Private Sub AlkVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkVel.SelectedValueChanged
        Call SpremIzbor("AlkVel", tmpAlkVel)
    End Sub

    Private Sub VrstaPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaPis.SelectedValueChanged
        Call SpremIzbor("VrstaPis", tmpVrstaPis)
    End Sub

    Private Sub VrstaVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaVel.SelectedValueChanged
        Call SpremIzbor("VrstaVel", tmpVrstaVel)
    End Sub

    Private Sub NazivPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivPis.SelectedValueChanged
        Call SpremIzbor("NazivPis", tmpNazivPis)
    End Sub

    Private Sub NazivVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivVel.SelectedValueChanged
        Call SpremIzbor("NazivVel", tmpNazivVel)
    End Sub

    Private Sub NaslovPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovPis.SelectedValueChanged
        Call SpremIzbor("NaslovPis", tmpNaslovPis)
    End Sub

    Private Sub NaslovVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovVel.SelectedValueChanged
        Call SpremIzbor("NaslovVel", tmpNaslovVel)
    End Sub

    Private Sub PostaPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaPis.SelectedValueChanged
        Call SpremIzbor("PostaPis", tmpPostaPis)

    End Sub

    Private Sub PostaVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaVel.SelectedValueChanged
        Call SpremIzbor("PostaVel", tmpPostaVel)
    End Sub

    Private Sub TelefonPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonPis.SelectedValueChanged
        Call SpremIzbor("TelefonPis", tmpTelefonPis)
    End Sub

    Private Sub TelefonVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonVel.SelectedValueChanged
        Call SpremIzbor("TelefonVel", tmpTelefonVel)
    End Sub
    ''' <summary>
    ''' Fetches the control by name from the form's own Controls collection, which holds only direct
    ''' children. A control placed inside a panel or group box is not found there, so the property
    ''' access on the result fails. Compares the current Text with the stored value as strings, with
    ''' no trimming or number parsing.
    ''' </summary>
    Public Sub SpremIzbor(ByRef Ime As String, ByVal TmpIme As String)
        If Controls(Ime).Text <> TmpIme Then
            Controls(Ime).ForeColor = Color.Blue
            ' Nothing here clears the flag, so after a value is changed and then set back, the
            ' text turns black again but tmpSprememba stays "1".
            tmpSprememba = "1"
        Else
            Controls(Ime).ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Validated runs after the control has passed validation, as focus leaves it, so KontrTekst
    ''' sees the finished entry rather than each keystroke.
    ''' </summary>
    Private Sub Naziv_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Naziv.Validated
        Call KontrTekst("Naziv", tmpNaziv)
    End Sub

    Private Sub Naslov_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Naslov.Validated
        Call KontrTekst("Naslov", tmpNaslov)
    End Sub

    Private Sub Posta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Posta.Validated
        Call KontrTekst("Posta", tmpPosta)
    End Sub

    Private Sub Telefon_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telefon.Validated
        Call KontrTekst("Telefon", tmpTelefon)
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so a value is judged as soon as it changes. Typing "12" by hand
    ''' fails at the first "1", which is not allowed, and the field snaps back. Multi-character
    ''' values can therefore arrive only whole, by picking from the list or pasting.
    ''' </summary>
    Private Sub DatumVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumVel.TextChanged
        ' Text equal to the stored value is always accepted, even if it is not in the list below,
        ' so the value loaded at start is never rejected. An empty field is rejected unless the
        ' stored value is also empty.
        If DatumVel.Text <> tmpDatumVel Then
            ' The empty Then branch means the value is accepted. The allowed set here is 9, 10,
            ' 12, 14, 16 and 18.
            If DatumVel.Text = "9" Or DatumVel.Text = "10" Or DatumVel.Text = "12" Or DatumVel.Text = "14" Or DatumVel.Text = "16" Or DatumVel.Text = "18" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Vrednost izberite v spustnem seznamu.")
                ' Assigning the stored value raises TextChanged again, but Text then equals
                ' tmpDatumVel, so the outer test stops the second pass and no second message
                ' appears.
                DatumVel.Text = tmpDatumVel
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same check as DatumVel_TextChanged, but only "9" and "10" pass. NaslovVel, PostaVel and
    ''' TelefonVel below use the same two values.
    ''' </summary>
    Private Sub NazivVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivVel.TextChanged
        If NazivVel.Text <> tmpNazivVel Then
            If NazivVel.Text = "9" Or NazivVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                NazivVel.Text = tmpNazivVel
            End If
        End If
    End Sub

    Private Sub NaslovVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovVel.TextChanged
        If NaslovVel.Text <> tmpNaslovVel Then
            If NaslovVel.Text = "9" Or NaslovVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                NaslovVel.Text = tmpNaslovVel
            End If
        End If
    End Sub

    Private Sub PostaVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaVel.TextChanged
        If PostaVel.Text <> tmpPostaVel Then
            If PostaVel.Text = "9" Or PostaVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                PostaVel.Text = tmpPostaVel
            End If
        End If
    End Sub

    Private Sub TelefonVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonVel.TextChanged
        If TelefonVel.Text <> tmpTelefonVel Then
            If TelefonVel.Text = "9" Or TelefonVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                TelefonVel.Text = tmpTelefonVel
            End If
        End If
    End Sub
    ''' <summary>
    ''' AlkVel accepts 9, 10 and 12, and LotVel below uses the same three.
    ''' </summary>
    Private Sub AlkVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkVel.TextChanged
        If AlkVel.Text <> tmpAlkVel Then
            If AlkVel.Text = "9" Or AlkVel.Text = "10" Or AlkVel.Text = "12" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                AlkVel.Text = tmpAlkVel
            End If
        End If
    End Sub

    Private Sub LotVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotVel.TextChanged
        If LotVel.Text <> tmpLotVel Then
            If LotVel.Text = "9" Or LotVel.Text = "10" Or LotVel.Text = "12" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                LotVel.Text = tmpLotVel
            End If
        End If
    End Sub

    ''' <summary>
    ''' VrstaVel accepts the same six values as DatumVel.
    ''' </summary>
    Private Sub VrstaVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaVel.TextChanged
        If VrstaVel.Text <> tmpVrstaVel Then
            If VrstaVel.Text = "9" Or VrstaVel.Text = "10" Or VrstaVel.Text = "12" Or VrstaVel.Text = "14" Or VrstaVel.Text = "16" Or VrstaVel.Text = "18" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                VrstaVel.Text = tmpVrstaVel
            End If
        End If
    End Sub

    ''' <summary>
    ''' WithEvents lets any method of this class attach to these text boxes' events with a Handles
    ''' clause. Protected Friend exposes them to derived classes and to the rest of the assembly.
    ''' </summary>
    Protected Friend WithEvents Vrsta1V As System.Windows.Forms.TextBox
    Protected Friend WithEvents Vrsta1L As System.Windows.Forms.TextBox

End Class
