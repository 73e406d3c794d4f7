''' <summary>
''' Drives the main catalogue window through its own handlers and the UserInterface helpers it uses:
''' key filtering for text, combo auto-completion, the paired year combos, the rotating banner, the
''' periodic sync without the cloud, and the advanced filter's run and clear buttons. Tests that
''' read data start from NovosBancos, so each works on the same freshly copied catalogue. Combos are
''' filled by the same UserInterface loaders the window calls, in maker, model, years order, and
''' results land in the shared search screen DSCatalog.frmBusca.
''' </summary>
Public Class DSCatalogTests

    ''' <summary>
    ''' The main window on fresh databases, with the makers and lines loaded into the filter.
    ''' </summary>
    Private Shared Function ComAsListas() As DS_Catalog.DSCatalog
        ' Fresh databases with the catalogue already pulled down, since the lists below read the
        ' local copy.
        NovosBancos()
        Dim Tela As New DS_Catalog.DSCatalog
        ' Shown before filling, so the combos' data bindings take effect as on screen.
        Tela.Show()
        UserInterface.DSCatalog.get_cbxMontadora(Tela.cbxMontadora_New, "pt_BR")
        UserInterface.DSCatalog.get_cbxLinha(Tela.cbxLinha_New, "pt_BR")
        Return Tela
    End Function

    <Fact>
    Public Sub preLoadTexto_UpperCasesLetters_LetsTheWhitelistAndTheEditingKeysThrough_AndRejectsTheRest()
        Dim Tela As New DS_Catalog.DSCatalog
        ' Lower-case letters come back as their upper-case code: 'a' returns the code of 'A',
        ' while '#' passes as it is.
        Assert.Equal(Asc("A"), Tela.preLoadTexto(Asc("a")))
        Assert.Equal(Asc("#"), Tela.preLoadTexto(Asc("#")))
        ' 8, 13, 32 and 22 are the backspace, carriage return, space and Ctrl+V characters; each
        ' passes through unchanged.
        For Each Tecla As Integer In {8, 13, 32, 22}
            Assert.Equal(Tecla, Tela.preLoadTexto(Tecla))
        Next
        ' A character outside the allowed set returns 0, which swallows the key.
        Assert.Equal(0, Tela.preLoadTexto(Asc("!")))
    End Sub

    <Fact>
    Public Sub AutoCompleteCombo_CompletesWhatIsTyped_AndLeaveKeepsOnlyAnExactItem()
        Dim Tela As New DS_Catalog.DSCatalog
        Dim Combo As ComboBox = NaTela(New ComboBox)
        Combo.Items.AddRange({"FIAT", "FORD"})
        Combo.Text = "FI"
        ' After "FI" is typed, the first item starting with it fills the box and the added "AT"
        ' stays selected (start 2, length 2), so further typing replaces it.
        Tela.AutoCompleteCombo_KeyUp(Combo, New KeyEventArgs(Keys.I))
        Assert.Equal({"FIAT", "2", "2"}, {Combo.Text, Combo.SelectionStart.ToString, Combo.SelectionLength.ToString})
        Combo.Text = "FI"
        ' Backspace must not complete again, or the suggested part could never be deleted.
        Tela.AutoCompleteCombo_KeyUp(Combo, New KeyEventArgs(Keys.Back))
        Assert.Equal("FI", Combo.Text)

        Combo.Text = "ford"
        ' Leaving matches without regard to case: "ford" selects FORD at index 1, while a mere
        ' prefix leaves nothing selected.
        Tela.AutoCompleteCombo_Leave(Combo)
        Assert.Equal(1, Combo.SelectedIndex)
        Combo.Text = "FOR"
        Tela.AutoCompleteCombo_Leave(Combo)
        Assert.Equal(-1, Combo.SelectedIndex)
    End Sub

    <Fact>
    Public Sub TheYearCombos_KeepTheStartNotAfterTheEnd()
        NovosBancos()
        Dim Tela As New DS_Catalog.DSCatalog
        Tela.Show()
        ' Loads the same year list into both combos for maker 1, model 1.
        UserInterface.DSCatalog.cbxMotor_SelectedIndexChanged(Tela.cbxAno, Tela.cbxAnoFinal, 1, 1, "pt_BR")
        Tela.cbxAnoFinal.SelectedValue = 2005L
        ' The end is set first; a start of 2010 after an end of 2005 is pulled back to 2005, and
        ' then an end of 2001 before that start is held at 2005.
        Tela.cbxAno.SelectedValue = 2010L
        Assert.Equal(2005L, Tela.cbxAno.SelectedValue)
        Tela.cbxAnoFinal.SelectedValue = 2001L
        Assert.Equal(2005L, Tela.cbxAnoFinal.SelectedValue)
        Tela.Close()
    End Sub

    <Fact>
    Public Sub ImageMKT_ShowsTheBannersInTurn_FromTheFirst()
        Dim Tela As New DS_Catalog.DSCatalog
        ' Bitmaps of different sizes are distinct objects, so the order check tells which one is
        ' shown; rndImagensMax is the last index, 2.
        Tela.img = {New Bitmap(1, 1), New Bitmap(2, 2), New Bitmap(3, 3)}
        Tela.rndImagensMax = 2
        Dim Ordem As New List(Of Image)
        For i As Integer = 1 To 4
            ' The tick handler is private, so it is invoked by reflection; four ticks show images
            ' 0, 1, 2 and then wrap back to 0.
            Tela.GetType.GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, {Tela.Timer1, EventArgs.Empty})
            Ordem.Add(Tela.pnlFiltro.BackgroundImage)
        Next
        Assert.Equal({Tela.img(0), Tela.img(1), Tela.img(2), Tela.img(0)}, Ordem)
    End Sub

    <Fact>
    Public Sub ThePeriodicSync_WithoutTheCloud_ShowsTheLastChecksTime()
        NovosBancos()
        ' Leaves a last check of yesterday at 10:00 and no cloud file.
        SemNuvem()
        Dim Tela As New DS_Catalog.DSCatalog
        Tela.Show()
        Tela.GetType.GetMethod("TimerGetUpdate_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, {Tela.TimerGetUpdate, EventArgs.Empty})
        ' picUpdate hides when the sync attempt ends; the label then shows the recorded check's
        ' time, not the failed attempt's.
        Assert.True(Esperar(Function() Not Tela.picUpdate.Visible))
        Assert.EndsWith(" 10:00", Tela.lblUltimaVerificacao.Text)
        Tela.Close()
    End Sub

    <Fact>
    Public Sub btnFiltrar_Click_NamesTheChosenFilter_AndListsItsProducts()
        Dim Tela As DS_Catalog.DSCatalog = ComAsListas()
        Tela.cbxMontadora_New.SelectedValue = 1L
        ' Each choice is followed by the loader for the next combo, as the window's own events
        ' would run it: models for maker 1, then years for maker 1 and model 2.
        UserInterface.DSCatalog.cbxMontadora_SelectedIndexChanged(Tela.cbxModelo_New, 1, "pt_BR")
        Tela.cbxModelo_New.SelectedValue = 2L
        UserInterface.DSCatalog.cbxMotor_SelectedIndexChanged(Tela.cbxAno, Tela.cbxAnoFinal, 1, 2, "pt_BR")
        ' End first, then start, so 2010 never lies after the end.
        Tela.cbxAnoFinal.SelectedValue = 2012L
        Tela.cbxAno.SelectedValue = 2010L
        Tela.cbxLinha_New.SelectedValue = 1L

        Tela.btnFiltrar.PerformClick()

        ' The label joins the localized prefix with maker, model, start-end years and line.
        Assert.Equal(Language.lblFiltroAvancado & "Fiat Uno 2010-2012 Freios", Tela.lblFiltroAvancado.Text)
        Assert.Equal({"DS-1010"}, Coluna(DS_Catalog.DSCatalog.frmBusca.dgvFiltro, "CodigoDS"))
        Tela.Close()
    End Sub

    <Fact>
    Public Sub btnLimparFiltroAvancado_Click_LeavesNoMakerOrLine_SoFiltrarListsWhatItListsWithNothingChosen()
        Dim Tela As DS_Catalog.DSCatalog = ComAsListas()
        Tela.btnLimparFiltroAvancado.PerformClick()
        Tela.btnFiltrar.PerformClick()
        ' The label and result codes with nothing chosen, read from the grid's DataTable, are kept
        ' as the baseline.
        Dim SemFiltro() As String = {Tela.lblFiltroAvancado.Text, String.Join(",", Coluna(DS_Catalog.DSCatalog.frmBusca.dgvFiltro.DataSource, "CodigoDS"))}

        ' Choosing a maker and a line by their display text, then clearing, must give exactly the
        ' baseline.
        Tela.cbxMontadora_New.SelectedIndex = Tela.cbxMontadora_New.FindStringExact("Volkswagen")
        Tela.cbxLinha_New.SelectedIndex = Tela.cbxLinha_New.FindStringExact("Suspensão")
        Tela.btnLimparFiltroAvancado.PerformClick()
        Tela.btnFiltrar.PerformClick()
        Assert.Equal(SemFiltro, {Tela.lblFiltroAvancado.Text, String.Join(",", Coluna(DS_Catalog.DSCatalog.frmBusca.dgvFiltro.DataSource, "CodigoDS"))})
        Tela.Close()
    End Sub

End Class
