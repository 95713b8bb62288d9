''' <summary>The rules of Modulo that the jobs rest on, through Modulo's own routines: the device-type and action conversions both ways, and the combo builders (Prepara_Rotolo_*).</summary>
Public Class ModuloTests

    ''' <summary>Device types whose command labels (the Dato_H combo) turn into codes and back unchanged.</summary>
    Private Shared ReadOnly TipiConComandiReversibili As String() = {"REL-02", "REL-04", "REL-08", "LUX-02", "AUT-TAP", "CLIMA-03", "LUX-IR",
        "LPE-TAG", "LP-TAS", "LP-COD", "GSMVOX", "AUT-PS", "LET03-TC", "LET06-TC", "REL1NODO", "REL2NODO"}

    ''' <summary>
    ''' Selects the first item, or nothing (-1) when no items are given, because the
    ''' Prepara_Rotolo_* routines read the selected item of the combo they are passed.
    ''' </summary>
    Private Shared Function Combo(ByVal ParamArray items As MTGCComboBoxItem()) As MTGCComboBox
        Dim c As New MTGCComboBox()
        c.Items.AddRange(items)
        c.SelectedIndex = If(items.Length > 0, 0, -1)
        Return c
    End Function

    Private Shared Function Colonna1(ByVal c As MTGCComboBox) As String()
        ' Col1 of each item, in list order, so the asserts below also check ordering.
        Return c.Items.Cast(Of MTGCComboBoxItem)().Select(Function(i) i.Col1).ToArray()
    End Function

    <Fact>
    Public Sub Codice_e_nome_del_tipo_di_periferica_si_convertono_nei_due_sensi()
        ' Gathers every code that has a name; converti_tipo_periferica_stringa returns "X" for
        ' codes without one.
        Dim nominati As New List(Of Integer)
        For codice = 0 To 255
            Dim nome = converti_tipo_periferica_stringa(codice)
            If nome = "X" Then Continue For
            nominati.Add(codice)
            ' LPI-TAG (23) is read as the LPE-TAG reader (12).
            Assert.Equal(If(codice = 23, 12, codice), CInt(converti_tipo_periferica_value(nome)))
        Next
        ' Since the loop runs upward, this fixes both the named codes and the gaps, e.g. 19, 20,
        ' 24 and 29 to 250.
        Assert.Equal({1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 21, 22, 23, 25, 26, 27, 28, 251, 252}, nominati)
        ' Some suffixed names fall back to their base type (LUX-IR to 10, AUT-TAP to 7), while
        ' REL-08-I1 and the empty string give 255, the unknown code.
        Assert.Equal(CByte(10), converti_tipo_periferica_value("LUX-IR-S2"))
        Assert.Equal(CByte(7), converti_tipo_periferica_value("AUT-TAP-I1"))
        Assert.Equal(CByte(255), converti_tipo_periferica_value("REL-08-I1"))
        Assert.Equal(CByte(255), converti_tipo_periferica_value(""))
    End Sub

    <Fact>
    Public Sub Descrizione_del_tipo_di_periferica()
        Assert.Equal("Relè 2 Out", descrizione_tipo_periferica("REL-02"))
        Assert.Equal("Luci 2 Out ", descrizione_tipo_periferica("LUX-02"))
        Assert.Equal("Relè Nodo", descrizione_tipo_periferica("REL2NODO"))
        Assert.Equal("Lettore RFID-COD Touch", descrizione_tipo_periferica("LET06-TC"))
        ' An unknown name gets the fixed text "Non Indetificata", spelled as the routine returns
        ' it.
        Assert.Equal("Non Indetificata", descrizione_tipo_periferica("REL-08-I1"))
    End Sub

    <Fact>
    Public Sub Categoria_di_scenario_si_converte_nei_due_sensi()
        For codice = 0 To 255
            Dim nome = converti_tipo_azione_scenario_stringa(CByte(codice))
            ' Codes 0 to 4 round-trip; every higher code shares the name "Non in Uso", which
            ' converts back to 255 rather than to the code.
            If codice <= 4 Then
                Assert.Equal(CByte(codice), converti_tipo_azione_scenario_value(nome))
            Else
                Assert.Equal("Non in Uso", nome)
                Assert.Equal(CByte(255), converti_tipo_azione_scenario_value(nome))
            End If
        Next
        Assert.Equal({"Luce", "Clima", "Sicurezza", "Automazione", "Tecnologico"}, Enumerable.Range(0, 5).Select(Function(i) converti_tipo_azione_scenario_stringa(CByte(i))).ToArray())
    End Sub

    <Fact>
    Public Sub Dato_di_scena_senza_periferica()
        ' The leading "#" is required: "#12" gives 12, "#" alone gives 0, and "12" without it
        ' gives 255.
        Assert.Equal(CByte(12), converti_dato_azione_senza_periferica("#12"))
        Assert.Equal(CByte(0), converti_dato_azione_senza_periferica("#"))
        Assert.Equal(CByte(255), converti_dato_azione_senza_periferica("12"))
    End Sub

    <Fact>
    Public Sub I_comandi_offerti_dal_combo_Dato_H_si_convertono_in_codice_e_ritorno()
        ' For each type, the Dato_H combo is built from a one-item peripheral combo whose Col2 is
        ' that type; every label offered must map to a code other than 255 and back to the same
        ' label.
        For Each tipo In TipiConComandiReversibili
            Dim h As New MTGCComboBox(), l As New MTGCComboBox()
            Prepara_Rotolo_Dato_H(Combo(New MTGCComboBoxItem("1", tipo, "")), h, l)
            Assert.True(h.Items.Count > 0, tipo)
            For Each comando In Colonna1(h)
                Dim codice = converti_dato_h_value(tipo, comando, "")
                Assert.NotEqual(CByte(255), codice)
                ' The reverse conversion takes the type's byte code, not its name, so the name
                ' goes through converti_tipo_periferica_value first.
                Assert.Equal(comando, converti_dato_h_stringa(converti_tipo_periferica_value(tipo), codice))
            Next
        Next
    End Sub

    <Fact>
    Public Sub Combo_Dato_H_segue_la_periferica_scelta()
        Dim h As New MTGCComboBox(), l As New MTGCComboBox()
        Prepara_Rotolo_Dato_H(Combo(New MTGCComboBoxItem("3", "REL-02", "Luce")), h, l)
        Assert.Equal({"RL ON", "RL OFF", "RL ON/OFF", "RL OFF/ON", "RL SWITCH", "SET PULSANTE"}, Colonna1(h))
        ' The list is rebuilt with no command chosen and the combo left enabled.
        Assert.Equal(-1, h.SelectedIndex)
        Assert.True(h.Enabled)

        ' Reusing h shows the old items are replaced, not appended: GSM-U leaves a single command,
        ' which converts to 11.
        Prepara_Rotolo_Dato_H(Combo(New MTGCComboBoxItem("5", "GSM-U", "")), h, l)
        Assert.Equal({"RELE ACTIVE"}, Colonna1(h))
        Assert.Equal(CByte(11), converti_dato_h_value("GSM-U", "RELE ACTIVE", ""))

        ' With an empty peripheral combo (SelectedIndex -1), both dependent combos are disabled.
        Prepara_Rotolo_Dato_H(Combo(), h, l)
        Assert.False(h.Enabled)
        Assert.False(l.Enabled)
    End Sub

    <Fact>
    Public Sub Combo_Dato_L_segue_il_comando_scelto()
        Dim l As New MTGCComboBox()
        ' Dato_L depends on both the peripheral and the command chosen in the Dato_H combo; the
        ' empty DataTable is enough for REL1NODO, whose four options come from the routine alone.
        Prepara_Rotolo_Dato_L(Combo(New MTGCComboBoxItem("1", "REL1NODO", "")), Combo(New MTGCComboBoxItem("RL NODO-v1", " ", "")), l, New DataTable())
        Assert.Equal({"RL1-IMPULS.", "RL1-SWITCH", "RL1-ON", "RL1-OFF"}, Colonna1(l))
        Assert.Equal(-1, l.SelectedIndex)
        Assert.True(l.Enabled)
    End Sub

    <Fact>
    Public Sub Combo_Periferiche_da_Dati_mdb_nuovo()
        Dim cartella = FreshFolder()
        ' The rows are written straight into the working folder's Dati.mdb with sqlite3, all on
        ' node 1, bypassing the adapters.
        Using p = Process.Start(New ProcessStartInfo("sqlite3", "Dati.mdb ""INSERT INTO Periferiche (Tipo, Numero, Descrizione, Nodo) VALUES ('REL-02', 1, 'Luce', 1), ('IN-06', 2, 'Ingressi', 1), ('AKITA08', 3, 'Allarme', 1), ('LUX-DIM', 4, 'Dimmer', 1)""") With {.WorkingDirectory = cartella, .UseShellExecute = False})
            p.WaitForExit()
        End Using
        Dim periferiche As New DatiDataSet.PerifericheDataTable()
        Call New DatiDataSetTableAdapters.PerifericheTableAdapter().Fill(periferiche)
        Dim nodo = Combo(New MTGCComboBoxItem("1", "Nodo", "")), per As New MTGCComboBox(), h As New MTGCComboBox(), l As New MTGCComboBox()
        Dim posizione As New BindingSource()

        ' Only REL-02 (1), AKITA08 (3) and LUX-DIM (4) get an entry, IN-06 (2) does not, and two
        ' "T-" entries follow; posizione ends with one entry per item, 5 in all.
        Prepara_Rotolo_Periferiche(nodo, per, h, l, periferiche, periferiche, posizione)
        Assert.Equal({"1", "3", "4", "T-1", "T-5"}, Colonna1(per))
        Assert.Equal("T/T Periferiche LUX-DIM", CType(per.Items(4), MTGCComboBoxItem).Col3)
        Assert.Equal(5, posizione.Count)
        Assert.True(per.Enabled)

        ' The AL master variant keeps only peripherals 1 and 3 and carries the type in Col2.
        Prepara_Rotolo_Perif_master_AL(nodo, per, h, l, periferiche, posizione)
        Assert.Equal({"1", "3"}, Colonna1(per))
        Assert.Equal("AKITA08", CType(per.Items(1), MTGCComboBoxItem).Col2)

        ' With no node chosen, the peripheral and command combos are disabled.
        nodo.SelectedIndex = -1
        Prepara_Rotolo_Periferiche(nodo, per, h, l, periferiche, periferiche, posizione)
        Assert.False(per.Enabled)
        Assert.False(h.Enabled)
    End Sub

End Class
