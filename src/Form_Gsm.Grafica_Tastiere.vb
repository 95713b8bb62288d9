' Draws the eight peripheral slots on the form and drives the assignment of an ID to the selected
' slot. Graficatast reads the shared Tastiere_TIPO and Tastiere_ID arrays, sets each slot's image,
' label text, channel label colours and combo box, and records the chosen slot in
' Tastiere_Tasto_Sel. Prepara_AssegnaID works on that recorded slot: it locks all slots, opens
' porta_rs232 and calls presenza_periferica with the slot's ID. It then either reports the result
' or starts Assegna_Id_Tastiera, with Timer_Assegna_ID refreshing the progress bar. Graficatast
' therefore has to run before Prepara_AssegnaID so that Tastiere_Tasto_Sel names the intended
' slot.
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports System.Threading
Imports System.ComponentModel

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared to False by Prepara_AssegnaID just before an assignment run starts; nothing in this
    ''' file sets it True.
    ''' </summary>
    Private stop_scansione_periferiche As Boolean
    ''' <summary>
    ''' Redraws one slot, or all eight when called as (0, 7). Slots 0 to 3 form the digital group,
    ''' shown with Scelta_Tast, and slots 4 to 7 form the output group, shown with Scelta_Out and a
    ''' four-label channel block. The combos, the send button and Tastiere_Tasto_Sel are all shared,
    ''' so they end up reflecting the last slot drawn.
    ''' </summary>
    Private Sub Graficatast(ByVal Tastosel As Integer, ByVal scan As Integer)
        ' Any error here, for example a missing image file, reaches L1, which still reattaches the
        ' combo handlers through Resume L0.
        On Error GoTo L1

        Dim y As Integer
        Dim Tasti(7) As PictureBox
        Dim blocchi(3) As PictureBox
        ' Etichette_analog holds four channel labels per output slot, in slot order, so slot i
        ' uses entries (i-4)*4 to (i-4)*4+3.
        Dim Etichette_analog As New List(Of Label)
        ' Etichette_digi is indexed directly by slot number: entries 0 to 3 are the Label_tast
        ' labels for the digital slots and entries 4 to 7 are the Label_out labels for the output
        ' slots.
        Dim Etichette_digi As New List(Of Label)
        Etichette_digi.Add(Label_tast1)
        Etichette_digi.Add(Label_tast2)
        Etichette_digi.Add(Label_tast3)
        Etichette_digi.Add(Label_tast4)
        Etichette_digi.Add(Label_out1)
        Etichette_digi.Add(Label_out2)
        Etichette_digi.Add(Label_out3)
        Etichette_digi.Add(Label_out4)
        Etichette_analog.Add(Label_out_5_1)
        Etichette_analog.Add(Label_out_5_2)
        Etichette_analog.Add(Label_out_5_3)
        Etichette_analog.Add(Label_out_5_4)
        Etichette_analog.Add(Label_out_6_1)
        Etichette_analog.Add(Label_out_6_2)
        Etichette_analog.Add(Label_out_6_3)
        Etichette_analog.Add(Label_out_6_4)
        Etichette_analog.Add(Label_out_7_1)
        Etichette_analog.Add(Label_out_7_2)
        Etichette_analog.Add(Label_out_7_3)
        Etichette_analog.Add(Label_out_7_4)

        Etichette_analog.Add(Label_out_8_1)
        Etichette_analog.Add(Label_out_8_2)
        Etichette_analog.Add(Label_out_8_3)
        Etichette_analog.Add(Label_out_8_4)

        ' These literal arrays replace the sized declarations above; their order is the slot
        ' index, so Tasti(i) is slot i and blocchi(i - 4) is the block image of output slot i.
        blocchi = {PictureBox5_A, PictureBox6_A, PictureBox7_A, PictureBox8_A}
        Tasti = {PictureBox_1, PictureBox_2, PictureBox_3, PictureBox_4, PictureBox_5, PictureBox_6, PictureBox_7, PictureBox_8}

        ' The handlers are detached so that setting SelectedIndex below does not run the
        ' selection-changed logic as if the user had picked a type. They are reattached at L0 on
        ' both the normal and the error path.
        RemoveHandler Scelta_Tast.SelectedIndexChanged, AddressOf Scelta_Tast_SelectedIndexChanged
        RemoveHandler Scelta_Out.SelectedIndexChanged, AddressOf Scelta_Out_SelectedIndexChanged


        ' This is stored even when the whole panel is redrawn, in which case it is 0, the first
        ' slot.
        Tastiere_Tasto_Sel = Tastosel

        ' Everything starts hidden; only a single-slot redraw with scan = 0 shows one of the two
        ' combos again.
        Scelta_Tast.Visible = False
        Scelta_Out.Visible = False
        Button_invia_id.Visible = False

        Dim max As Integer
        Dim min As Integer
        ' Only the exact pair (0, 7) walks every slot from 0 to 7. Any other call, for example (5,
        ' 0), gives min = max = 5 and redraws only that slot.
        If Tastosel = 0 And scan = 7 Then
            min = 0
            max = scan
        Else
            min = Tastosel
            max = Tastosel
        End If


        For i = min To max

            ' Each slot row is 73 pixels tall, starting at 50. For slot 2, y = 2*73+50 = 196, so
            ' the button sits at (130, 196) and both combos at (101, 199).
            y = i * (73) + 50

            Button_invia_id.Location = New System.Drawing.Point(130, y)
            Scelta_Tast.Location = New System.Drawing.Point(101, y + 3)
            Scelta_Out.Location = New System.Drawing.Point(101, y + 3)


            ' With scan = 7 neither combo becomes visible. A Tastosel of 8 would pass the second
            ' test, but the loop only handles slots up to 7.
            If Tastosel >= 0 And Tastosel <= 3 And scan = 0 Then
                Scelta_Tast.Visible = True
                Scelta_Out.Visible = False

            End If

            If Tastosel >= 4 And Tastosel <= 8 And scan = 0 Then
                Scelta_Tast.Visible = False
                Scelta_Out.Visible = True

            End If


            '////////////////////  Gestione parte Digitale ///////////////////////////////////////


            If i >= 0 And i < 4 Then

                ' The base codes are 12 and 15. The same code plus 100 selects the same picture
                ' but offers "Res ID" in red and shows no ID, and Prepara_AssegnaID sends those
                ' 1xx codes to Azzera_Id_Tastiera.
                Select Case Tastiere_TIPO(i)

                    Case 0
                        ' Type 0 means an empty slot: combo index 0, no image and no button.
                        Scelta_Tast.SelectedIndex = 0

                        Button_invia_id.Visible = False
                        Tasti(i).BackgroundImage = Nothing
                        Etichette_digi(i).Text = "Nessuna ID --"

                    Case 12
                        ' Combo index 3 corresponds to code 12 and index 2 to code 15. The 1xx
                        ' cases leave the combo where it was.
                        Scelta_Tast.SelectedIndex = 3
                        Button_invia_id.Text = "Set ID"
                        Button_invia_id.ForeColor = Color.Orange
                        Button_invia_id.Visible = True
                        ' The path is resolved against the process's current directory, not the
                        ' executable's folder, so a different working directory makes FromFile
                        ' throw and ends the redraw through L1.
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/LPEON.png")
                        Etichette_digi(i).Text = "Lettore ID " & Format(Tastiere_ID(i), "")

                    Case 15
                        Scelta_Tast.SelectedIndex = 2
                        Button_invia_id.Text = "Set ID"
                        Button_invia_id.ForeColor = Color.Orange
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/CODAON.png")
                        Etichette_digi(i).Text = "Tastiera ID " & Format(Tastiere_ID(i), "")

                    Case 112
                        Button_invia_id.Text = "Res ID"
                        Button_invia_id.ForeColor = Color.Red
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/LPEON.png")
                        Etichette_digi(i).Text = "Nessuna ID --"

                    Case 115
                        Button_invia_id.Text = "Res ID"
                        Button_invia_id.ForeColor = Color.Red
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/CODAON.png")
                        Etichette_digi(i).Text = "Nessuna ID --"

                    ' An unknown code is only reset to 0 in the shared array. This pass leaves the
                    ' slot's visuals as they were, and the slot shows as empty the next time it is
                    ' drawn.
                    Case Else
                        Tastiere_TIPO(i) = 0
                End Select
            End If


            '////////////////////  Gestione parte Analogica ///////////////////////////////////////


            If i >= 4 And i < 8 Then

                ' Output codes 1, 2, 7, 8 and 9 map to combo indexes 2, 3, 6, 4 and 5. The number
                ' of green channel labels follows the type: two for code 1, four for code 2 and
                ' one for codes 7, 8 and 9.
                Select Case Tastiere_TIPO(i)

                    Case 0
                        Scelta_Out.SelectedIndex = 0

                        Button_invia_id.Visible = False
                        Tasti(i).BackgroundImage = Nothing


                        ' For slot 6, for example, (6-4)*4 gives entries 8 to 11, which are
                        ' Label_out_7_1 to Label_out_7_4.
                        blocchi(i - 4).BackgroundImage = Nothing
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Nessuna ID --"

                    Case 1
                        Scelta_Out.SelectedIndex = 2
                        Button_invia_id.Text = "Set ID"
                        Button_invia_id.ForeColor = Color.Orange
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/REL2ON.png")

                        ' Codes 1 and 2 share the same block image; codes 8 and 9 share another
                        ' one.
                        blocchi(i - 4).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-INGRANAGGI.png")
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.Green
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.Green
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Rel 02 ID " & Format(Tastiere_ID(i), "")

                    Case 2
                        Scelta_Out.SelectedIndex = 3
                        Button_invia_id.Text = "Set ID"
                        Button_invia_id.ForeColor = Color.Orange
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/REL4-8ON.png")

                        blocchi(i - 4).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-INGRANAGGI.png")
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.Green
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.Green
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.Green
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.Green

                        Etichette_digi(i).Text = "Rel 04 ID " & Format(Tastiere_ID(i), "")


                    Case 7
                        Scelta_Out.SelectedIndex = 6
                        Button_invia_id.Text = "Set ID"
                        Button_invia_id.ForeColor = Color.Orange
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AUTON.png")

                        blocchi(i - 4).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-AUTOMAZIONE.png")
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.Green
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Aut 02 ID " & Format(Tastiere_ID(i), "")

                    Case 8
                        Scelta_Out.SelectedIndex = 4
                        Button_invia_id.Text = "Set ID"
                        Button_invia_id.ForeColor = Color.Orange
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/CLIMAON.png")

                        blocchi(i - 4).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-CLIMA.png")
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.Green
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Clima03 ID " & Format(Tastiere_ID(i), "")

                    Case 9
                        Scelta_Out.SelectedIndex = 5
                        Button_invia_id.Text = "Set ID"
                        Button_invia_id.ForeColor = Color.Orange
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/GRADOON.png")

                        blocchi(i - 4).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-CLIMA.png")
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.Green
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Grado ID " & Format(Tastiere_ID(i), "")

                    ' Every 1xx output code clears the block image and greys all four channel
                    ' labels, whatever its base type.
                    Case 101
                        Button_invia_id.Text = "Res ID"
                        Button_invia_id.ForeColor = Color.Red
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/REL2ON.png")

                        blocchi(i - 4).BackgroundImage = Nothing
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Nessuna ID --"

                    Case 102
                        Button_invia_id.Text = "Res ID"
                        Button_invia_id.ForeColor = Color.Red
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/REL4-8ON.png")

                        blocchi(i - 4).BackgroundImage = Nothing
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Nessuna ID --"

                    Case 107
                        Button_invia_id.Text = "Res ID"
                        Button_invia_id.ForeColor = Color.Red
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AUTON.png")

                        blocchi(i - 4).BackgroundImage = Nothing
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Nessuna ID --"

                    Case 108
                        Button_invia_id.Text = "Res ID"
                        Button_invia_id.ForeColor = Color.Red
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/CLIMAON.png")

                        blocchi(i - 4).BackgroundImage = Nothing
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Nessuna ID --"

                    Case 109
                        Button_invia_id.Text = "Res ID"
                        Button_invia_id.ForeColor = Color.Red
                        Button_invia_id.Visible = True
                        Tasti(i).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/GRADOON.png")

                        blocchi(i - 4).BackgroundImage = Nothing
                        Etichette_analog((i - 4) * 4 + 0).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 1).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 2).ForeColor = Color.WhiteSmoke
                        Etichette_analog((i - 4) * 4 + 3).ForeColor = Color.WhiteSmoke

                        Etichette_digi(i).Text = "Nessuna ID --"

                    ' As in the digital group, only the stored code is reset here; the visuals are
                    ' not.
                    Case Else
                        Tastiere_TIPO(i) = 0
                End Select
            End If
        Next

' Any runtime error in the loop is shown as a message and skips the remaining slots.
L0:
        AddHandler Scelta_Tast.SelectedIndexChanged, AddressOf Scelta_Tast_SelectedIndexChanged
        AddHandler Scelta_Out.SelectedIndexChanged, AddressOf Scelta_Out_SelectedIndexChanged
        Exit Sub
L1:
        MsgBox(Err.Description)
        Resume L0

    End Sub


    ''' <summary>
    ''' Each picture box n redraws only its own slot n-1 with scan = 0, so the matching type combo
    ''' and send button appear on that slot's row.
    ''' </summary>
    Private Sub PictureBox_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_1.Click
        Graficatast(0, 0)
    End Sub
    Private Sub PictureBox_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_2.Click
        Graficatast(1, 0)
    End Sub
    Private Sub PictureBox_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_3.Click
        Graficatast(2, 0)
    End Sub
    Private Sub PictureBox_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_4.Click
        Graficatast(3, 0)
    End Sub
    Private Sub PictureBox_5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_5.Click
        Graficatast(4, 0)
    End Sub
    Private Sub PictureBox_6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_6.Click
        Graficatast(5, 0)
    End Sub
    Private Sub PictureBox_7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_7.Click
        Graficatast(6, 0)
    End Sub
    Private Sub PictureBox_8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_8.Click
        Graficatast(7, 0)
    End Sub

    Private Sub Button_Scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Scan.Click
        ' The scan is only requested when PABX_GSM is "GSMSIC"; with any other value the click
        ' does nothing.
        If PABX_GSM = "GSMSIC" Then Verifica_Connessione("GsmCit", "Scanner-ID", 0, 0)
    End Sub

    Private Sub Button_invia_id_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_invia_id.Click
        ' Uses the same gate as the scan button, but passes "Assegna-ID" to Verifica_Connessione.
        If PABX_GSM = "GSMSIC" Then Verifica_Connessione("GsmCit", "Assegna-ID", 0, 0)
    End Sub

    ''' <summary>
    ''' Uses valore as shared state. At L1, a value of 0 means the attempt has finished here, so the
    ''' port is closed and the slots are unlocked. A value of 10 means an assignment run is in
    ''' progress, so both are left for later code to handle.
    ''' </summary>
    Private Sub Prepara_AssegnaID()
        On Error GoTo L2
        Dim Tasti(7) As PictureBox
        Tasti = {PictureBox_1, PictureBox_2, PictureBox_3, PictureBox_4, PictureBox_5, PictureBox_6, PictureBox_7, PictureBox_8}
        valore = 0

        ' Shows the download picture on the selected slot and disables every slot, so the user
        ' cannot change Tastiere_Tasto_Sel while the attempt is running.
        Tasti(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/download.png")
        PictureBox_1.Enabled = False
        PictureBox_2.Enabled = False
        PictureBox_3.Enabled = False
        PictureBox_4.Enabled = False
        PictureBox_5.Enabled = False
        PictureBox_6.Enabled = False
        PictureBox_7.Enabled = False
        PictureBox_8.Enabled = False
        Button_invia_id.Visible = False
        Scelta_Tast.Visible = False
        Scelta_Out.Visible = False

        ' A device ID of 0 in TextBox_ID_APP_2 triggers one read attempt. If the value is still 0
        ' afterwards, the slot is redrawn from its stored type and the attempt ends with valore =
        ' 0.
        If Val(TextBox_ID_APP_2.Text) = 0 Then
            MessaggioComunicazione("ATTENZIONE !!! Leggi ID-Apparato ", False, True, 3000)
            Verifica_Connessione("Gsm", "ID-APP-LEGGI", 0, 0)
            If Val(TextBox_ID_APP_2.Text) = 0 Then
                valore = 0
                Graficatast(Tastiere_Tasto_Sel, 0)
                GoTo L1
            End If
        End If


        ' Both values are taken from the shared arrays for the slot recorded by the last
        ' Graficatast call.
        Dim valore_id As Integer = Tastiere_ID(Tastiere_Tasto_Sel)
        Dim valore_tipo As Integer = Tastiere_TIPO(Tastiere_Tasto_Sel)


        ' The 1xx codes skip the presence check and go to Azzera_Id_Tastiera. The unlock at L1
        ' then depends on valore still being 0 at that point.
        If valore_tipo = 112 Or valore_tipo = 115 Or valore_tipo = 101 Or valore_tipo = 102 Or valore_tipo = 107 Or valore_tipo = 108 Or valore_tipo = 109 Then
            Azzera_Id_Tastiera()
            GoTo L1

        End If

        ' Opened only when not already open. On every path that leaves valore at 0, it is closed
        ' again at L1.
        If Not porta_rs232.IsOpen Then porta_rs232.Open()

        ' On this branch the picture of the slot's stored type replaces the download picture, and
        ' the attempt then ends at L1 with valore = 0.
        If presenza_periferica(valore_id) = True Then

            If Tastiere_TIPO(Tastiere_Tasto_Sel) = 1 Then
                Tasti(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/REL2ON.png")
            End If
            If Tastiere_TIPO(Tastiere_Tasto_Sel) = 2 Then
                Tasti(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/REL4-8ON.png")
            End If
            If Tastiere_TIPO(Tastiere_Tasto_Sel) = 7 Then
                Tasti(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AUTON.png")
            End If
            If Tastiere_TIPO(Tastiere_Tasto_Sel) = 8 Then
                Tasti(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/CLIMAON.png")
            End If
            If Tastiere_TIPO(Tastiere_Tasto_Sel) = 9 Then
                Tasti(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/GRADOON.png")
            End If

            If Tastiere_TIPO(Tastiere_Tasto_Sel) = 12 Then
                Tasti(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/LPEON.png")
            End If
            If Tastiere_TIPO(Tastiere_Tasto_Sel) = 15 Then
                Tasti(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/CODAON.png")
            End If

            ' A match needs the stored type and Var_instring(2) to carry the same code. For
            ' example, type 8 with Var_instring(2) = 8 shows "CLIMA 03 !!".
            If Tastiere_TIPO(Tastiere_Tasto_Sel) = 1 And Var_instring(2) = 1 Then
                MessaggioComunicazione("RELE 02 !!", False, True, 2000)
            ElseIf Tastiere_TIPO(Tastiere_Tasto_Sel) = 2 And Var_instring(2) = 2 Then
                MessaggioComunicazione("RELE 04 !!", False, True, 2000)
            ElseIf Tastiere_TIPO(Tastiere_Tasto_Sel) = 7 And Var_instring(2) = 7 Then
                MessaggioComunicazione("TAPPARELLA !!", False, True, 2000)
            ElseIf Tastiere_TIPO(Tastiere_Tasto_Sel) = 8 And Var_instring(2) = 8 Then
                MessaggioComunicazione("CLIMA 03 !!", False, True, 2000)
            ElseIf Tastiere_TIPO(Tastiere_Tasto_Sel) = 9 And Var_instring(2) = 9 Then
                MessaggioComunicazione("GRADO !!", False, True, 2000)
            ElseIf Tastiere_TIPO(Tastiere_Tasto_Sel) = 12 And Var_instring(2) = 12 Then
                MessaggioComunicazione("TAG !!", False, True, 2000)
            ElseIf Tastiere_TIPO(Tastiere_Tasto_Sel) = 15 And Var_instring(2) = 15 Then
                MessaggioComunicazione("DIGITALE !!", False, True, 2000)
            Else
                ' On a mismatch, the message names the code found in Var_instring(2). For example,
                ' type 8 with Var_instring(2) = 1 gives the RELE 02 conflict message. A code
                ' outside the seven listed produces no message.
                If Var_instring(2) = 1 Then MessaggioComunicazione("Conflitto ID Già assegnato al tipo RELE 02 !! Riprovare", True, True, 2000)
                If Var_instring(2) = 2 Then MessaggioComunicazione("Conflitto ID Già assegnato al tipo RELE 04 !! Riprovare", True, True, 2000)
                If Var_instring(2) = 7 Then MessaggioComunicazione("Conflitto ID Già assegnato al tipo TAPPARELLA !! Riprovare", True, True, 2000)
                If Var_instring(2) = 8 Then MessaggioComunicazione("Conflitto ID Già assegnato al tipo CLIMA 03 !! Riprovare", True, True, 2000)
                If Var_instring(2) = 9 Then MessaggioComunicazione("Conflitto ID Già assegnato al tipo GRADO !! Riprovare", True, True, 2000)
                If Var_instring(2) = 15 Then MessaggioComunicazione("Conflitto ID Già assegnato al tipo DIGITALE  !! Riprovare", True, True, 2000)
                If Var_instring(2) = 12 Then MessaggioComunicazione("Conflitto ID Già assegnato al tipo TAG !! Riprovare", True, True, 2000)

            End If

        Else

            ' Setting valore to 10 makes L1 keep the port open and the slots locked while
            ' Assegna_Id_Tastiera and the timer continue the run.
            Timer_Assegna_ID.Enabled = True
            valore = 10
            stop_scansione_periferiche = False
            Stop_scansione.Visible = True
            Barra_download.Value = 0
            Barra_download.Visible = True
            ' Focus moves to the stop button so the user can interrupt the scan straight away.
            Stop_scansione.Focus()
            Assegna_Id_Tastiera()

        End If

L1:
        If valore = 0 Then
            If porta_rs232.IsOpen Then porta_rs232.Close()

            Barra_download.Visible = False
            Stop_scansione.Visible = False
            PictureBox_1.Enabled = True
            PictureBox_2.Enabled = True
            PictureBox_3.Enabled = True
            PictureBox_4.Enabled = True
            PictureBox_5.Enabled = True
            PictureBox_6.Enabled = True
            PictureBox_7.Enabled = True
            PictureBox_8.Enabled = True
        End If
        Exit Sub
L2:
        MsgBox(Err.Description)
        Resume L1
    End Sub
    ''' <summary>
    ''' Updates Barra_download from the shared valore, then disables itself before calling
    ''' Assegna_Id_Tastiera. Each enable therefore gives exactly one step, and further steps need
    ''' the timer to be enabled again elsewhere.
    ''' </summary>
    Private Sub Timer_Assegna_ID_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Assegna_ID.Tick
        On Error GoTo L1
        Aggiorna_Barra(Barra_download, 0, 100, valore, 100)
        Timer_Assegna_ID.Enabled = False
        Assegna_Id_Tastiera()
L0:
        Exit Sub
L1:
        MsgBox(Err.Description)
        Resume L0
    End Sub
End Class
