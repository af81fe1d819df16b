' Flags which settings on this form differ from baseline copies held in the matching tmp fields,
' and keeps the Vel entries to fixed values. Each SelectedValueChanged handler passes its
' control's name and baseline to SpremIzbor, which turns the control blue and sets tmpSprememba to
' "1" when they differ. The date picker does the same check inline. The Validated handlers of the
' four text fields pass a name and baseline to KontrTekst in the same way. The Vel TextChanged
' handlers accept only listed numbers, and otherwise show a warning and put the baseline text
' back, so the tmp fields need to hold the loaded values before the user edits.
Partial Class izpis
    Inherits System.Windows.Forms.Form

    Protected Friend WithEvents AlkV As System.Windows.Forms.TextBox
    Protected Friend WithEvents AlkL As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This sets CalendarForeColor, which colors the drop-down calendar, where SpremIzbor sets
    ''' ForeColor. Datum.Text is the formatted date, so tmpDatum must be in the same format for an
    ''' unchanged date to compare equal.
    ''' </summary>
    Private Sub Datum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Datum.ValueChanged
        If Datum.Text <> tmpDatum Then
            Datum.CalendarForeColor = Color.Blue
            ' tmpSprememba is only ever raised in this code. Going back to the baseline turns the
            ' control black again but leaves the flag at "1".
            tmpSprememba = "1"
        Else
            Datum.CalendarForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' These handlers differ only in the name string and baseline field they pass. The string must
    ''' match the control's Name exactly, because SpremIzbor finds the control by that key.
    ''' </summary>
    Private Sub Vrsta_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta.SelectedValueChanged
        SpremIzbor("Vrsta", tmpVrsta)
    End Sub
    Private Sub DatumPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumPis.SelectedValueChanged
        SpremIzbor("DatumPis", tmpDatumPis)
    End Sub
    Private Sub DatumVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumVel.SelectedValueChanged
        SpremIzbor("DatumVel", tmpDatumVel)
    End Sub
    Private Sub LotPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotPis.SelectedValueChanged
        SpremIzbor("LotPis", tmpLotPis)
    End Sub
    Private Sub LotVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotVel.SelectedValueChanged
        SpremIzbor("LotVel", tmpLotVel)
    End Sub

    Private Sub TezaPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaPis.SelectedValueChanged
        SpremIzbor("TezaPis", tmpTezaPis)
    End Sub

    Private Sub TezaVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TezaVel.SelectedValueChanged
        SpremIzbor("TezaVel", tmpTezaVel)
    End Sub

    Private Sub AlkPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkPis.SelectedValueChanged
        SpremIzbor("AlkPis", tmpAlkPis)
    End Sub
    Private Sub AlkVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkVel.SelectedValueChanged
        SpremIzbor("AlkVel", tmpAlkVel)
    End Sub

    Private Sub VrstaPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaPis.SelectedValueChanged
        SpremIzbor("VrstaPis", tmpVrstaPis)
    End Sub

    Private Sub VrstaVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaVel.SelectedValueChanged
        SpremIzbor("VrstaVel", tmpVrstaVel)
    End Sub

    Private Sub NazivPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivPis.SelectedValueChanged
        SpremIzbor("NazivPis", tmpNazivPis)
    End Sub

    Private Sub NazivVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivVel.SelectedValueChanged
        SpremIzbor("NazivVel", tmpNazivVel)
    End Sub

    Private Sub NaslovPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovPis.SelectedValueChanged
        SpremIzbor("NaslovPis", tmpNaslovPis)
    End Sub

    Private Sub NaslovVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovVel.SelectedValueChanged
        SpremIzbor("NaslovVel", tmpNaslovVel)
    End Sub

    Private Sub PostaPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaPis.SelectedValueChanged
        SpremIzbor("PostaPis", tmpPostaPis)
    End Sub

    Private Sub PostaVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaVel.SelectedValueChanged
        SpremIzbor("PostaVel", tmpPostaVel)
    End Sub

    Private Sub TelefonPis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonPis.SelectedValueChanged
        SpremIzbor("TelefonPis", tmpTelefonPis)
    End Sub

    Private Sub TelefonVel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonVel.SelectedValueChanged
        SpremIzbor("TelefonVel", tmpTelefonVel)
    End Sub

    ''' <summary>
    ''' Compares the named control's current Text with the baseline it is given. Blue plus the
    ''' raised flag marks a difference, and black marks a match. The baseline is passed by value, so
    ''' this only reads it.
    ''' </summary>
    Sub SpremIzbor(ByRef Ime As String, ByVal TmpIme As String)
        ' Controls.Item(String) searches only the form's own Controls collection by Name. The
        ' control must therefore sit directly on the form, or the lookup gives Nothing and the
        ' property access fails.
        If Me.Controls.Item(Ime).Text <> TmpIme Then
            Me.Controls.Item(Ime).ForeColor = Color.Blue
            tmpSprememba = "1"
        Else
            Me.Controls.Item(Ime).ForeColor = Color.Black
        End If
    End Sub


    ''' <summary>
    ''' Validated fires after focus leaves the field and validation succeeds, so these checks run
    ''' once per exit rather than on every keystroke.
    ''' </summary>
    Private Sub Naziv_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Naziv.Validated
        KontrTekst("Naziv", tmpNaziv)
    End Sub

    Private Sub Naslov_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Naslov.Validated
        KontrTekst("Naslov", tmpNaslov)
    End Sub

    Private Sub Posta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Posta.Validated
        KontrTekst("Posta", tmpPosta)
    End Sub

    Private Sub Telefon_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Telefon.Validated
        KontrTekst("Telefon", tmpTelefon)
    End Sub

    ''' <summary>
    ''' Accepts only "9" or "10"; any other text, including an empty one, is rejected unless it
    ''' equals the baseline. For example, with tmpDatumVel = "9", choosing "10" passes, but typing
    ''' "1" on the way to "10" is rejected at once, which is why the message asks for a choice from
    ''' the list.
    ''' </summary>
    Private Sub DatumVel_TextChanged(sender As Object, e As System.EventArgs) Handles DatumVel.TextChanged
        If DatumVel.Text <> tmpDatumVel Then
            ' The empty Then branch means the value is accepted; only the Else branch acts.
            If DatumVel.Text = "9" Or DatumVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                ' Putting the baseline back raises TextChanged again. This time the text equals
                ' tmpDatumVel, so the outer test fails and no second message appears.
                DatumVel.Text = tmpDatumVel
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as DatumVel: only "9" or "10", else warn and restore tmpNazivVel.
    ''' </summary>
    Private Sub NazivVel_TextChanged(sender As Object, e As System.EventArgs) Handles NazivVel.TextChanged
        If NazivVel.Text <> tmpNazivVel Then
            If NazivVel.Text = "9" Or NazivVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                NazivVel.Text = tmpNazivVel
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same two-value rule, restoring tmpNaslovVel on rejection.
    ''' </summary>
    Private Sub NaslovVel_TextChanged(sender As Object, e As System.EventArgs) Handles NaslovVel.TextChanged
        If NaslovVel.Text <> tmpNaslovVel Then
            If NaslovVel.Text = "9" Or NaslovVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                NaslovVel.Text = tmpNaslovVel
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same two-value rule, restoring tmpPostaVel on rejection.
    ''' </summary>
    Private Sub PostaVel_TextChanged(sender As Object, e As System.EventArgs) Handles PostaVel.TextChanged
        If PostaVel.Text <> tmpPostaVel Then
            If PostaVel.Text = "9" Or PostaVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                PostaVel.Text = tmpPostaVel
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same two-value rule, restoring tmpTelefonVel on rejection.
    ''' </summary>
    Private Sub TelefonVel_TextChanged(sender As Object, e As System.EventArgs) Handles TelefonVel.TextChanged
        If TelefonVel.Text <> tmpTelefonVel Then
            If TelefonVel.Text = "9" Or TelefonVel.Text = "10" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                TelefonVel.Text = tmpTelefonVel
            End If
        End If
    End Sub

    ''' <summary>
    ''' This entry also allows "12". Each allowed value is compared as a whole string, so "12"
    ''' passes but " 12" or "012" does not.
    ''' </summary>
    Private Sub AlkVel_TextChanged(sender As Object, e As System.EventArgs) Handles AlkVel.TextChanged
        If AlkVel.Text <> tmpAlkVel Then
            If AlkVel.Text = "9" Or AlkVel.Text = "10" Or AlkVel.Text = "12" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                AlkVel.Text = tmpAlkVel
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same three-value set as AlkVel: "9", "10" or "12".
    ''' </summary>
    Private Sub LotVel_TextChanged(sender As Object, e As System.EventArgs) Handles LotVel.TextChanged
        If LotVel.Text <> tmpLotVel Then
            If LotVel.Text = "9" Or LotVel.Text = "10" Or LotVel.Text = "12" Then
            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                LotVel.Text = tmpLotVel
            End If
        End If
    End Sub

    Private Sub VrstaVel_TextChanged(sender As Object, e As System.EventArgs) Handles VrstaVel.TextChanged
        If VrstaVel.Text <> tmpVrstaVel Then
            ' Six values pass: "9", "10", "12", "14", "16", "18". Typing "14" keystroke by
            ' keystroke fails at "1", so the value has to come from the list in one step.
            If VrstaVel.Text = "9" Or VrstaVel.Text = "10" Or VrstaVel.Text = "12" Or VrstaVel.Text = "14" _
                Or VrstaVel.Text = "16" Or VrstaVel.Text = "18" Then

            Else
                MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
                ' Restoring the baseline re-enters this handler with matching text, so the check
                ' ends without looping.
                VrstaVel.Text = tmpVrstaVel
            End If
        End If
    End Sub

    Protected Friend WithEvents Vrsta1V As System.Windows.Forms.TextBox
    Protected Friend WithEvents Vrsta1L As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Vrsta1 and its Pis/Vel pair follow the same recolor pattern as Vrsta, with their own
    ''' baseline fields.
    ''' </summary>
    Private Sub Vrsta1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta1.SelectedValueChanged
        SpremIzbor("Vrsta1", tmpVrsta1)
    End Sub

    Private Sub Vrsta1Pis_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta1Pis.SelectedValueChanged
        SpremIzbor("Vrsta1Pis", tmpVrsta1Pis)
    End Sub
    Private Sub Vrsta1Vel_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta1Vel.SelectedValueChanged
        SpremIzbor("Vrsta1Vel", tmpVrsta1Vel)
    End Sub

End Class
