' Tracks edits on a form by comparing each control's current text with a stored counterpart in a
' tmp-prefixed field. When they differ, the control turns blue and the shared tmpSprememba flag is
' raised; when they match again, it turns black. The selection handlers pass a control name and
' its stored value to SpremIzbor, so each name string must match the control's Name exactly. Four
' text fields hand their stored values to KontrTekst once validated. The Vel-suffixed lists also
' reject typed text outside a fixed set of numbers and restore the stored value. The tmp fields
' must be filled before the user starts editing, since every comparison reads them.
Partial Class izpisO
    Inherits System.Windows.Forms.Form

    Private Sub Datum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Datum.ValueChanged

        ' The comparison is on Text, not on the date value, so tmpDatum must hold the date in the
        ' same text format the control displays. Only the calendar drop-down colour is tinted, not
        ' the box itself.
        If Datum.Text <> tmpDatum Then
            Datum.CalendarForeColor = Color.Blue
            ' Returning to the original date turns the colour black again, but this handler never
            ' clears the flag, so one change keeps it at "1".
            tmpSprememba = "1"

        Else
            Datum.CalendarForeColor = Color.Black
        End If
    End Sub

    Private Sub Vrsta_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta.SelectedValueChanged
        ' Each handler passes its own control name as a string along with that control's stored
        ' value. A misspelt name would make the lookup in SpremIzbor find no control.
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
    ''' Finds the control by Name in the form's own Controls collection, so it must sit directly on
    ''' the form rather than inside a container. For example, stored "10" and text "12" gives blue
    ''' and sets the flag; text "10" again gives black.
    ''' </summary>
    Sub SpremIzbor(ByRef Ime As String, ByVal TmpIme As String)
        If Me.Controls(Ime).Text <> TmpIme Then
            Me.Controls(Ime).ForeColor = Color.Blue
            ' This is the same flag that Datum_ValueChanged sets. It is raised here but not
            ' lowered in the matching branch.
            tmpSprememba = "1"

        Else
            Me.Controls(Ime).ForeColor = Color.Black
        End If

    End Sub

    Private Sub Naziv_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Naziv.Validated
        ' Validated fires only after focus leaves the field and validation succeeds, so the
        ' finished text is checked rather than each keystroke.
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
    ''' Leaving matching text alone also ends the recursion. When the revert below sets Text back to
    ''' tmpDatumVel, the re-raised TextChanged finds them equal and does nothing.
    ''' </summary>
    Private Sub DatumVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatumVel.TextChanged
        If DatumVel.Text <> tmpDatumVel Then
            ' Only "9" and "10" pass. Anything else, including a partial entry such as "1" typed
            ' on the way to "10", triggers the message and a revert, so the value has to arrive
            ' whole from the drop-down list.
            If DatumVel.Text = "9" Or DatumVel.Text = "10" Then Exit Sub
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            DatumVel.Text = tmpDatumVel
        End If
    End Sub
    Private Sub NazivVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NazivVel.TextChanged
        If NazivVel.Text <> tmpNazivVel Then
            If NazivVel.Text = "9" Or NazivVel.Text = "10" Then Exit Sub
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            NazivVel.Text = tmpNazivVel
        End If
    End Sub
    Private Sub NaslovVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NaslovVel.TextChanged
        If NaslovVel.Text <> tmpNaslovVel Then
            If NaslovVel.Text = "9" Or NaslovVel.Text = "10" Then Exit Sub
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            NaslovVel.Text = tmpNaslovVel
        End If
    End Sub
    Private Sub PostaVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PostaVel.TextChanged
        If PostaVel.Text <> tmpPostaVel Then
            If PostaVel.Text = "9" Or PostaVel.Text = "10" Then Exit Sub
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            PostaVel.Text = tmpPostaVel
        End If
    End Sub
    Private Sub TelefonVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonVel.TextChanged
        If TelefonVel.Text <> tmpTelefonVel Then
            If TelefonVel.Text = "9" Or TelefonVel.Text = "10" Then Exit Sub
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            TelefonVel.Text = tmpTelefonVel
        End If
    End Sub
    Private Sub AlkVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlkVel.TextChanged
        If AlkVel.Text <> tmpAlkVel Then
            ' AlkVel and LotVel also accept "12". Because picking a list item changes Text as
            ' well, any item outside this set would be rejected even when chosen from the list.
            If AlkVel.Text = "9" Or AlkVel.Text = "10" Or AlkVel.Text = "12" Then Exit Sub
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            AlkVel.Text = tmpAlkVel
        End If
    End Sub
    Private Sub LotVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LotVel.TextChanged
        If LotVel.Text <> tmpLotVel Then
            If LotVel.Text = "9" Or LotVel.Text = "10" Or LotVel.Text = "12" Then Exit Sub
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            LotVel.Text = tmpLotVel
        End If
    End Sub
    Private Sub VrstaVel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VrstaVel.TextChanged
        If VrstaVel.Text <> tmpVrstaVel Then
            ' VrstaVel has the widest set: 9, 10, 12, 14, 16 and 18. For example, "15" brings up
            ' the message and is replaced by tmpVrstaVel.
            If VrstaVel.Text = "9" Or VrstaVel.Text = "10" Or VrstaVel.Text = "12" _
            Or VrstaVel.Text = "14" Or VrstaVel.Text = "16" Or VrstaVel.Text = "18" Then Exit Sub
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            VrstaVel.Text = tmpVrstaVel
        End If
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this text box, and Protected Friend makes it
    ''' reachable from derived forms and from the rest of the assembly.
    ''' </summary>
    Protected Friend WithEvents Vrsta1V As System.Windows.Forms.TextBox

    Protected Friend WithEvents Vrsta1L As System.Windows.Forms.TextBox

End Class
