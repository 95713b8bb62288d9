Partial Class Form_Gsm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Uscite"
        Me.TabPage4.AutoScroll = True
        Me.TabControl_OUT = New System.Windows.Forms.TabControl()
        Me.TabControl_OUT.Location = New Point(6, 6)
        Me.TabControl_OUT.Name = "TabControl_OUT"
        Me.TabControl_OUT.Size = New Size(1294, 1158)
        Me.TabControl_OUT.TabIndex = 0
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.TabIndex = 0
        Me.TabPage10.Text = "Uscite e periferiche"
        Me.TabPage10.AutoScroll = True
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11.Location = New Point(6, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New Size(352, 123)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.Text = "Uscita 1"
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label20.Location = New Point(6, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New Size(52, 20)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Nome"
        Me.Testo_OUT_1 = New System.Windows.Forms.TextBox()
        Me.Testo_OUT_1.Location = New Point(64, 18)
        Me.Testo_OUT_1.Name = "Testo_OUT_1"
        Me.Testo_OUT_1.Size = New Size(120, 20)
        Me.Testo_OUT_1.TabIndex = 1
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label21.Location = New Point(6, 44)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New Size(52, 20)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Sms"
        Me.Attiva_Sms1 = New System.Windows.Forms.TextBox()
        Me.Attiva_Sms1.Location = New Point(64, 44)
        Me.Attiva_Sms1.Name = "Attiva_Sms1"
        Me.Attiva_Sms1.Size = New Size(120, 20)
        Me.Attiva_Sms1.TabIndex = 3
        Me.ONOF_1 = New System.Windows.Forms.CheckBox()
        Me.ONOF_1.Location = New Point(6, 70)
        Me.ONOF_1.Name = "ONOF_1"
        Me.ONOF_1.Size = New Size(63, 20)
        Me.ONOF_1.TabIndex = 4
        Me.ONOF_1.Text = "On/Off"
        Me.Impuls_1 = New System.Windows.Forms.CheckBox()
        Me.Impuls_1.Location = New Point(75, 70)
        Me.Impuls_1.Name = "Impuls_1"
        Me.Impuls_1.Size = New Size(76, 20)
        Me.Impuls_1.TabIndex = 5
        Me.Impuls_1.Text = "Impulsivo"
        Me.Temp_1 = New System.Windows.Forms.CheckBox()
        Me.Temp_1.Location = New Point(157, 70)
        Me.Temp_1.Name = "Temp_1"
        Me.Temp_1.Size = New Size(63, 20)
        Me.Temp_1.TabIndex = 6
        Me.Temp_1.Text = "Timer"
        Me.Timer1 = New System.Windows.Forms.ComboBox()
        Me.Timer1.Items.AddRange(New Object() {"00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:45", "01:00", "01:15", "01:30", "01:45", "02:00", "02:15", "02:30", "02:45", "03:00", "03:30", "04:00"})
        Me.Timer1.Location = New Point(226, 70)
        Me.Timer1.Name = "Timer1"
        Me.Timer1.Size = New Size(120, 21)
        Me.Timer1.TabIndex = 7
        Me.Squillo_1 = New System.Windows.Forms.CheckBox()
        Me.Squillo_1.Location = New Point(6, 97)
        Me.Squillo_1.Name = "Squillo_1"
        Me.Squillo_1.Size = New Size(83, 20)
        Me.Squillo_1.TabIndex = 8
        Me.Squillo_1.Text = "Squillo"
        Me.GroupBox11.Controls.Add(Me.Label20)
        Me.GroupBox11.Controls.Add(Me.Testo_OUT_1)
        Me.GroupBox11.Controls.Add(Me.Label21)
        Me.GroupBox11.Controls.Add(Me.Attiva_Sms1)
        Me.GroupBox11.Controls.Add(Me.ONOF_1)
        Me.GroupBox11.Controls.Add(Me.Impuls_1)
        Me.GroupBox11.Controls.Add(Me.Temp_1)
        Me.GroupBox11.Controls.Add(Me.Timer1)
        Me.GroupBox11.Controls.Add(Me.Squillo_1)
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12.Location = New Point(364, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New Size(352, 123)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.Text = "Uscita 2"
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label22.Location = New Point(6, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New Size(52, 20)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Nome"
        Me.Testo_OUT_2 = New System.Windows.Forms.TextBox()
        Me.Testo_OUT_2.Location = New Point(64, 18)
        Me.Testo_OUT_2.Name = "Testo_OUT_2"
        Me.Testo_OUT_2.Size = New Size(120, 20)
        Me.Testo_OUT_2.TabIndex = 1
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label43.Location = New Point(6, 44)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New Size(52, 20)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "Sms"
        Me.Attiva_Sms2 = New System.Windows.Forms.TextBox()
        Me.Attiva_Sms2.Location = New Point(64, 44)
        Me.Attiva_Sms2.Name = "Attiva_Sms2"
        Me.Attiva_Sms2.Size = New Size(120, 20)
        Me.Attiva_Sms2.TabIndex = 3
        Me.ONOF_2 = New System.Windows.Forms.CheckBox()
        Me.ONOF_2.Location = New Point(6, 70)
        Me.ONOF_2.Name = "ONOF_2"
        Me.ONOF_2.Size = New Size(63, 20)
        Me.ONOF_2.TabIndex = 4
        Me.ONOF_2.Text = "On/Off"
        Me.Impuls_2 = New System.Windows.Forms.CheckBox()
        Me.Impuls_2.Location = New Point(75, 70)
        Me.Impuls_2.Name = "Impuls_2"
        Me.Impuls_2.Size = New Size(76, 20)
        Me.Impuls_2.TabIndex = 5
        Me.Impuls_2.Text = "Impulsivo"
        Me.Temp_2 = New System.Windows.Forms.CheckBox()
        Me.Temp_2.Location = New Point(157, 70)
        Me.Temp_2.Name = "Temp_2"
        Me.Temp_2.Size = New Size(63, 20)
        Me.Temp_2.TabIndex = 6
        Me.Temp_2.Text = "Timer"
        Me.Timer2 = New System.Windows.Forms.ComboBox()
        Me.Timer2.Items.AddRange(New Object() {"00:05", "00:10", "00:15", "00:20", "00:25", "00:30", "00:45", "01:00", "01:15", "01:30", "01:45", "02:00", "02:15", "02:30", "02:45", "03:00", "03:30", "04:00"})
        Me.Timer2.Location = New Point(226, 70)
        Me.Timer2.Name = "Timer2"
        Me.Timer2.Size = New Size(120, 21)
        Me.Timer2.TabIndex = 7
        Me.Squillo_2 = New System.Windows.Forms.CheckBox()
        Me.Squillo_2.Location = New Point(6, 97)
        Me.Squillo_2.Name = "Squillo_2"
        Me.Squillo_2.Size = New Size(83, 20)
        Me.Squillo_2.TabIndex = 8
        Me.Squillo_2.Text = "Squillo"
        Me.Stato_Set_ripeti_rel2 = New System.Windows.Forms.CheckBox()
        Me.Stato_Set_ripeti_rel2.Location = New Point(95, 97)
        Me.Stato_Set_ripeti_rel2.Name = "Stato_Set_ripeti_rel2"
        Me.Stato_Set_ripeti_rel2.Size = New Size(161, 20)
        Me.Stato_Set_ripeti_rel2.TabIndex = 9
        Me.Stato_Set_ripeti_rel2.Text = "Segue i settori"
        Me.GroupBox12.Controls.Add(Me.Label22)
        Me.GroupBox12.Controls.Add(Me.Testo_OUT_2)
        Me.GroupBox12.Controls.Add(Me.Label43)
        Me.GroupBox12.Controls.Add(Me.Attiva_Sms2)
        Me.GroupBox12.Controls.Add(Me.ONOF_2)
        Me.GroupBox12.Controls.Add(Me.Impuls_2)
        Me.GroupBox12.Controls.Add(Me.Temp_2)
        Me.GroupBox12.Controls.Add(Me.Timer2)
        Me.GroupBox12.Controls.Add(Me.Squillo_2)
        Me.GroupBox12.Controls.Add(Me.Stato_Set_ripeti_rel2)
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10.Location = New Point(6, 135)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New Size(538, 94)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.Text = "Uscite 3 e 4"
        Me.GroupBox_OUT3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_OUT3.Location = New Point(6, 18)
        Me.GroupBox_OUT3.Name = "GroupBox_OUT3"
        Me.GroupBox_OUT3.Size = New Size(260, 70)
        Me.GroupBox_OUT3.TabIndex = 0
        Me.GroupBox_OUT3.Text = "Uscita 3"
        Me.Label443 = New System.Windows.Forms.Label()
        Me.Label443.Location = New Point(6, 18)
        Me.Label443.Name = "Label443"
        Me.Label443.Size = New Size(58, 20)
        Me.Label443.TabIndex = 0
        Me.Label443.Text = "Nome"
        Me.Testo_OUT_3 = New System.Windows.Forms.TextBox()
        Me.Testo_OUT_3.Location = New Point(70, 18)
        Me.Testo_OUT_3.Name = "Testo_OUT_3"
        Me.Testo_OUT_3.Size = New Size(120, 20)
        Me.Testo_OUT_3.TabIndex = 1
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label141.Location = New Point(6, 44)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New Size(58, 20)
        Me.Label141.TabIndex = 2
        Me.Label141.Text = "Sms"
        Me.Attiva_Sms3 = New System.Windows.Forms.TextBox()
        Me.Attiva_Sms3.Location = New Point(70, 44)
        Me.Attiva_Sms3.Name = "Attiva_Sms3"
        Me.Attiva_Sms3.Size = New Size(120, 20)
        Me.Attiva_Sms3.TabIndex = 3
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label142.Location = New Point(196, 44)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New Size(58, 20)
        Me.Label142.TabIndex = 4
        Me.Label142.Text = ""
        Me.GroupBox_OUT3.Controls.Add(Me.Label443)
        Me.GroupBox_OUT3.Controls.Add(Me.Testo_OUT_3)
        Me.GroupBox_OUT3.Controls.Add(Me.Label141)
        Me.GroupBox_OUT3.Controls.Add(Me.Attiva_Sms3)
        Me.GroupBox_OUT3.Controls.Add(Me.Label142)
        Me.GroupBox_OUT4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_OUT4.Location = New Point(272, 18)
        Me.GroupBox_OUT4.Name = "GroupBox_OUT4"
        Me.GroupBox_OUT4.Size = New Size(260, 70)
        Me.GroupBox_OUT4.TabIndex = 1
        Me.GroupBox_OUT4.Text = "Uscita 4"
        Me.Label452 = New System.Windows.Forms.Label()
        Me.Label452.Location = New Point(6, 18)
        Me.Label452.Name = "Label452"
        Me.Label452.Size = New Size(58, 20)
        Me.Label452.TabIndex = 0
        Me.Label452.Text = "Nome"
        Me.Testo_Out_4 = New System.Windows.Forms.TextBox()
        Me.Testo_Out_4.Location = New Point(70, 18)
        Me.Testo_Out_4.Name = "Testo_Out_4"
        Me.Testo_Out_4.Size = New Size(120, 20)
        Me.Testo_Out_4.TabIndex = 1
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label143.Location = New Point(6, 44)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New Size(58, 20)
        Me.Label143.TabIndex = 2
        Me.Label143.Text = "Sms"
        Me.Attiva_Sms4 = New System.Windows.Forms.TextBox()
        Me.Attiva_Sms4.Location = New Point(70, 44)
        Me.Attiva_Sms4.Name = "Attiva_Sms4"
        Me.Attiva_Sms4.Size = New Size(120, 20)
        Me.Attiva_Sms4.TabIndex = 3
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label144.Location = New Point(196, 44)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New Size(58, 20)
        Me.Label144.TabIndex = 4
        Me.Label144.Text = ""
        Me.GroupBox_OUT4.Controls.Add(Me.Label452)
        Me.GroupBox_OUT4.Controls.Add(Me.Testo_Out_4)
        Me.GroupBox_OUT4.Controls.Add(Me.Label143)
        Me.GroupBox_OUT4.Controls.Add(Me.Attiva_Sms4)
        Me.GroupBox_OUT4.Controls.Add(Me.Label144)
        Me.GroupBox10.Controls.Add(Me.GroupBox_OUT3)
        Me.GroupBox10.Controls.Add(Me.GroupBox_OUT4)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label18.Location = New Point(550, 135)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New Size(52, 20)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = ""
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label164.Location = New Point(608, 135)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New Size(58, 20)
        Me.Label164.TabIndex = 4
        Me.Label164.Text = ""
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label165.Location = New Point(672, 135)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New Size(58, 20)
        Me.Label165.TabIndex = 5
        Me.Label165.Text = ""
        Me.GroupBox_periferiche = New System.Windows.Forms.GroupBox()
        Me.GroupBox_periferiche.Location = New Point(6, 235)
        Me.GroupBox_periferiche.Name = "GroupBox_periferiche"
        Me.GroupBox_periferiche.Size = New Size(748, 632)
        Me.GroupBox_periferiche.TabIndex = 6
        Me.GroupBox_periferiche.Text = "Periferiche bus"
        Me.PictureBox_1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_1.Location = New Point(6, 50)
        Me.PictureBox_1.Name = "PictureBox_1"
        Me.PictureBox_1.Size = New Size(90, 65)
        Me.PictureBox_1.TabIndex = 0
        Me.Label_tast1 = New System.Windows.Forms.Label()
        Me.Label_tast1.Location = New Point(205, 53)
        Me.Label_tast1.Name = "Label_tast1"
        Me.Label_tast1.Size = New Size(90, 20)
        Me.Label_tast1.TabIndex = 1
        Me.Label_tast1.Text = "Label_tast1"
        Me.PictureBox_2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_2.Location = New Point(6, 123)
        Me.PictureBox_2.Name = "PictureBox_2"
        Me.PictureBox_2.Size = New Size(90, 65)
        Me.PictureBox_2.TabIndex = 2
        Me.Label_tast2 = New System.Windows.Forms.Label()
        Me.Label_tast2.Location = New Point(205, 126)
        Me.Label_tast2.Name = "Label_tast2"
        Me.Label_tast2.Size = New Size(90, 20)
        Me.Label_tast2.TabIndex = 3
        Me.Label_tast2.Text = "Label_tast2"
        Me.PictureBox_3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_3.Location = New Point(6, 196)
        Me.PictureBox_3.Name = "PictureBox_3"
        Me.PictureBox_3.Size = New Size(90, 65)
        Me.PictureBox_3.TabIndex = 4
        Me.Label_tast3 = New System.Windows.Forms.Label()
        Me.Label_tast3.Location = New Point(205, 199)
        Me.Label_tast3.Name = "Label_tast3"
        Me.Label_tast3.Size = New Size(90, 20)
        Me.Label_tast3.TabIndex = 5
        Me.Label_tast3.Text = "Label_tast3"
        Me.PictureBox_4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_4.Location = New Point(6, 269)
        Me.PictureBox_4.Name = "PictureBox_4"
        Me.PictureBox_4.Size = New Size(90, 65)
        Me.PictureBox_4.TabIndex = 6
        Me.Label_tast4 = New System.Windows.Forms.Label()
        Me.Label_tast4.Location = New Point(205, 272)
        Me.Label_tast4.Name = "Label_tast4"
        Me.Label_tast4.Size = New Size(90, 20)
        Me.Label_tast4.TabIndex = 7
        Me.Label_tast4.Text = "Label_tast4"
        Me.PictureBox_5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_5.Location = New Point(6, 342)
        Me.PictureBox_5.Name = "PictureBox_5"
        Me.PictureBox_5.Size = New Size(90, 65)
        Me.PictureBox_5.TabIndex = 8
        Me.Label_out1 = New System.Windows.Forms.Label()
        Me.Label_out1.Location = New Point(205, 345)
        Me.Label_out1.Name = "Label_out1"
        Me.Label_out1.Size = New Size(90, 20)
        Me.Label_out1.TabIndex = 9
        Me.Label_out1.Text = "Label_out1"
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9.Location = New Point(310, 342)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New Size(432, 56)
        Me.GroupBox9.TabIndex = 10
        Me.GroupBox9.Text = "Canali periferica 5"
        Me.PictureBox5_A = New System.Windows.Forms.PictureBox()
        Me.PictureBox5_A.Location = New Point(6, 18)
        Me.PictureBox5_A.Name = "PictureBox5_A"
        Me.PictureBox5_A.Size = New Size(32, 32)
        Me.PictureBox5_A.TabIndex = 0
        Me.Label_out_5_1 = New System.Windows.Forms.Label()
        Me.Label_out_5_1.Location = New Point(44, 18)
        Me.Label_out_5_1.Name = "Label_out_5_1"
        Me.Label_out_5_1.Size = New Size(91, 20)
        Me.Label_out_5_1.TabIndex = 1
        Me.Label_out_5_1.Text = "Canale 1"
        Me.Label_out_5_2 = New System.Windows.Forms.Label()
        Me.Label_out_5_2.Location = New Point(141, 18)
        Me.Label_out_5_2.Name = "Label_out_5_2"
        Me.Label_out_5_2.Size = New Size(91, 20)
        Me.Label_out_5_2.TabIndex = 2
        Me.Label_out_5_2.Text = "Canale 2"
        Me.Label_out_5_3 = New System.Windows.Forms.Label()
        Me.Label_out_5_3.Location = New Point(238, 18)
        Me.Label_out_5_3.Name = "Label_out_5_3"
        Me.Label_out_5_3.Size = New Size(91, 20)
        Me.Label_out_5_3.TabIndex = 3
        Me.Label_out_5_3.Text = "Canale 3"
        Me.Label_out_5_4 = New System.Windows.Forms.Label()
        Me.Label_out_5_4.Location = New Point(335, 18)
        Me.Label_out_5_4.Name = "Label_out_5_4"
        Me.Label_out_5_4.Size = New Size(91, 20)
        Me.Label_out_5_4.TabIndex = 4
        Me.Label_out_5_4.Text = "Canale 4"
        Me.GroupBox9.Controls.Add(Me.PictureBox5_A)
        Me.GroupBox9.Controls.Add(Me.Label_out_5_1)
        Me.GroupBox9.Controls.Add(Me.Label_out_5_2)
        Me.GroupBox9.Controls.Add(Me.Label_out_5_3)
        Me.GroupBox9.Controls.Add(Me.Label_out_5_4)
        Me.PictureBox_6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_6.Location = New Point(6, 415)
        Me.PictureBox_6.Name = "PictureBox_6"
        Me.PictureBox_6.Size = New Size(90, 65)
        Me.PictureBox_6.TabIndex = 11
        Me.Label_out2 = New System.Windows.Forms.Label()
        Me.Label_out2.Location = New Point(205, 418)
        Me.Label_out2.Name = "Label_out2"
        Me.Label_out2.Size = New Size(90, 20)
        Me.Label_out2.TabIndex = 12
        Me.Label_out2.Text = "Label_out2"
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16.Location = New Point(310, 415)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New Size(432, 56)
        Me.GroupBox16.TabIndex = 13
        Me.GroupBox16.Text = "Canali periferica 6"
        Me.PictureBox6_A = New System.Windows.Forms.PictureBox()
        Me.PictureBox6_A.Location = New Point(6, 18)
        Me.PictureBox6_A.Name = "PictureBox6_A"
        Me.PictureBox6_A.Size = New Size(32, 32)
        Me.PictureBox6_A.TabIndex = 0
        Me.Label_out_6_1 = New System.Windows.Forms.Label()
        Me.Label_out_6_1.Location = New Point(44, 18)
        Me.Label_out_6_1.Name = "Label_out_6_1"
        Me.Label_out_6_1.Size = New Size(91, 20)
        Me.Label_out_6_1.TabIndex = 1
        Me.Label_out_6_1.Text = "Canale 1"
        Me.Label_out_6_2 = New System.Windows.Forms.Label()
        Me.Label_out_6_2.Location = New Point(141, 18)
        Me.Label_out_6_2.Name = "Label_out_6_2"
        Me.Label_out_6_2.Size = New Size(91, 20)
        Me.Label_out_6_2.TabIndex = 2
        Me.Label_out_6_2.Text = "Canale 2"
        Me.Label_out_6_3 = New System.Windows.Forms.Label()
        Me.Label_out_6_3.Location = New Point(238, 18)
        Me.Label_out_6_3.Name = "Label_out_6_3"
        Me.Label_out_6_3.Size = New Size(91, 20)
        Me.Label_out_6_3.TabIndex = 3
        Me.Label_out_6_3.Text = "Canale 3"
        Me.Label_out_6_4 = New System.Windows.Forms.Label()
        Me.Label_out_6_4.Location = New Point(335, 18)
        Me.Label_out_6_4.Name = "Label_out_6_4"
        Me.Label_out_6_4.Size = New Size(91, 20)
        Me.Label_out_6_4.TabIndex = 4
        Me.Label_out_6_4.Text = "Canale 4"
        Me.GroupBox16.Controls.Add(Me.PictureBox6_A)
        Me.GroupBox16.Controls.Add(Me.Label_out_6_1)
        Me.GroupBox16.Controls.Add(Me.Label_out_6_2)
        Me.GroupBox16.Controls.Add(Me.Label_out_6_3)
        Me.GroupBox16.Controls.Add(Me.Label_out_6_4)
        Me.PictureBox_7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_7.Location = New Point(6, 488)
        Me.PictureBox_7.Name = "PictureBox_7"
        Me.PictureBox_7.Size = New Size(90, 65)
        Me.PictureBox_7.TabIndex = 14
        Me.Label_out3 = New System.Windows.Forms.Label()
        Me.Label_out3.Location = New Point(205, 491)
        Me.Label_out3.Name = "Label_out3"
        Me.Label_out3.Size = New Size(90, 20)
        Me.Label_out3.TabIndex = 15
        Me.Label_out3.Text = "Label_out3"
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.GroupBox22.Location = New Point(310, 488)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New Size(432, 56)
        Me.GroupBox22.TabIndex = 16
        Me.GroupBox22.Text = "Canali periferica 7"
        Me.PictureBox7_A = New System.Windows.Forms.PictureBox()
        Me.PictureBox7_A.Location = New Point(6, 18)
        Me.PictureBox7_A.Name = "PictureBox7_A"
        Me.PictureBox7_A.Size = New Size(32, 32)
        Me.PictureBox7_A.TabIndex = 0
        Me.Label_out_7_1 = New System.Windows.Forms.Label()
        Me.Label_out_7_1.Location = New Point(44, 18)
        Me.Label_out_7_1.Name = "Label_out_7_1"
        Me.Label_out_7_1.Size = New Size(91, 20)
        Me.Label_out_7_1.TabIndex = 1
        Me.Label_out_7_1.Text = "Canale 1"
        Me.Label_out_7_2 = New System.Windows.Forms.Label()
        Me.Label_out_7_2.Location = New Point(141, 18)
        Me.Label_out_7_2.Name = "Label_out_7_2"
        Me.Label_out_7_2.Size = New Size(91, 20)
        Me.Label_out_7_2.TabIndex = 2
        Me.Label_out_7_2.Text = "Canale 2"
        Me.Label_out_7_3 = New System.Windows.Forms.Label()
        Me.Label_out_7_3.Location = New Point(238, 18)
        Me.Label_out_7_3.Name = "Label_out_7_3"
        Me.Label_out_7_3.Size = New Size(91, 20)
        Me.Label_out_7_3.TabIndex = 3
        Me.Label_out_7_3.Text = "Canale 3"
        Me.Label_out_7_4 = New System.Windows.Forms.Label()
        Me.Label_out_7_4.Location = New Point(335, 18)
        Me.Label_out_7_4.Name = "Label_out_7_4"
        Me.Label_out_7_4.Size = New Size(91, 20)
        Me.Label_out_7_4.TabIndex = 4
        Me.Label_out_7_4.Text = "Canale 4"
        Me.GroupBox22.Controls.Add(Me.PictureBox7_A)
        Me.GroupBox22.Controls.Add(Me.Label_out_7_1)
        Me.GroupBox22.Controls.Add(Me.Label_out_7_2)
        Me.GroupBox22.Controls.Add(Me.Label_out_7_3)
        Me.GroupBox22.Controls.Add(Me.Label_out_7_4)
        Me.PictureBox_8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_8.Location = New Point(6, 561)
        Me.PictureBox_8.Name = "PictureBox_8"
        Me.PictureBox_8.Size = New Size(90, 65)
        Me.PictureBox_8.TabIndex = 17
        Me.Label_out4 = New System.Windows.Forms.Label()
        Me.Label_out4.Location = New Point(205, 564)
        Me.Label_out4.Name = "Label_out4"
        Me.Label_out4.Size = New Size(90, 20)
        Me.Label_out4.TabIndex = 18
        Me.Label_out4.Text = "Label_out4"
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23.Location = New Point(310, 561)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New Size(432, 56)
        Me.GroupBox23.TabIndex = 19
        Me.GroupBox23.Text = "Canali periferica 8"
        Me.PictureBox8_A = New System.Windows.Forms.PictureBox()
        Me.PictureBox8_A.Location = New Point(6, 18)
        Me.PictureBox8_A.Name = "PictureBox8_A"
        Me.PictureBox8_A.Size = New Size(32, 32)
        Me.PictureBox8_A.TabIndex = 0
        Me.Label_out_8_1 = New System.Windows.Forms.Label()
        Me.Label_out_8_1.Location = New Point(44, 18)
        Me.Label_out_8_1.Name = "Label_out_8_1"
        Me.Label_out_8_1.Size = New Size(91, 20)
        Me.Label_out_8_1.TabIndex = 1
        Me.Label_out_8_1.Text = "Canale 1"
        Me.Label_out_8_2 = New System.Windows.Forms.Label()
        Me.Label_out_8_2.Location = New Point(141, 18)
        Me.Label_out_8_2.Name = "Label_out_8_2"
        Me.Label_out_8_2.Size = New Size(91, 20)
        Me.Label_out_8_2.TabIndex = 2
        Me.Label_out_8_2.Text = "Canale 2"
        Me.Label_out_8_3 = New System.Windows.Forms.Label()
        Me.Label_out_8_3.Location = New Point(238, 18)
        Me.Label_out_8_3.Name = "Label_out_8_3"
        Me.Label_out_8_3.Size = New Size(91, 20)
        Me.Label_out_8_3.TabIndex = 3
        Me.Label_out_8_3.Text = "Canale 3"
        Me.Label_out_8_4 = New System.Windows.Forms.Label()
        Me.Label_out_8_4.Location = New Point(335, 18)
        Me.Label_out_8_4.Name = "Label_out_8_4"
        Me.Label_out_8_4.Size = New Size(91, 20)
        Me.Label_out_8_4.TabIndex = 4
        Me.Label_out_8_4.Text = "Canale 4"
        Me.GroupBox23.Controls.Add(Me.PictureBox8_A)
        Me.GroupBox23.Controls.Add(Me.Label_out_8_1)
        Me.GroupBox23.Controls.Add(Me.Label_out_8_2)
        Me.GroupBox23.Controls.Add(Me.Label_out_8_3)
        Me.GroupBox23.Controls.Add(Me.Label_out_8_4)
        Me.Scelta_Tast = New System.Windows.Forms.ComboBox()
        Me.Scelta_Tast.DropDownWidth = 120
        Me.Scelta_Tast.Items.AddRange(New Object() {"Nessuna", "Disabilita", "DIGITALE", "TAG"})
        Me.Scelta_Tast.Location = New Point(101, 53)
        Me.Scelta_Tast.Name = "Scelta_Tast"
        Me.Scelta_Tast.Size = New Size(25, 21)
        Me.Scelta_Tast.TabIndex = 20
        Me.Scelta_Out = New System.Windows.Forms.ComboBox()
        Me.Scelta_Out.DropDownWidth = 120
        Me.Scelta_Out.Items.AddRange(New Object() {"Nessuna", "Disabilita", "RELE 02", "RELE 04", "CLIMA 03", "GRADO", "TAPPARELLA"})
        Me.Scelta_Out.Location = New Point(101, 126)
        Me.Scelta_Out.Name = "Scelta_Out"
        Me.Scelta_Out.Size = New Size(25, 21)
        Me.Scelta_Out.TabIndex = 21
        Me.Button_invia_id = New System.Windows.Forms.Button()
        Me.Button_invia_id.Location = New Point(130, 50)
        Me.Button_invia_id.Name = "Button_invia_id"
        Me.Button_invia_id.Size = New Size(70, 25)
        Me.Button_invia_id.TabIndex = 22
        Me.Button_invia_id.Text = "Set ID"
        Me.Button_Scan = New System.Windows.Forms.Button()
        Me.Button_Scan.Location = New Point(6, 16)
        Me.Button_Scan.Name = "Button_Scan"
        Me.Button_Scan.Size = New Size(86, 25)
        Me.Button_Scan.TabIndex = 23
        Me.Button_Scan.Text = "Scansione"
        Me.Stop_scansione = New System.Windows.Forms.Button()
        Me.Stop_scansione.Location = New Point(98, 16)
        Me.Stop_scansione.Name = "Stop_scansione"
        Me.Stop_scansione.Size = New Size(105, 25)
        Me.Stop_scansione.TabIndex = 24
        Me.Stop_scansione.Text = "Stop"
        Me.Barra_download = New System.Windows.Forms.ProgressBar()
        Me.Barra_download.Location = New Point(209, 16)
        Me.Barra_download.Name = "Barra_download"
        Me.Barra_download.Size = New Size(150, 20)
        Me.Barra_download.TabIndex = 25
        Me.PictureBox43 = New System.Windows.Forms.PictureBox()
        Me.PictureBox43.Location = New Point(365, 16)
        Me.PictureBox43.Name = "PictureBox43"
        Me.PictureBox43.Size = New Size(32, 32)
        Me.PictureBox43.TabIndex = 26
        Me.PictureBox52 = New System.Windows.Forms.PictureBox()
        Me.PictureBox52.Location = New Point(403, 16)
        Me.PictureBox52.Name = "PictureBox52"
        Me.PictureBox52.Size = New Size(32, 32)
        Me.PictureBox52.TabIndex = 27
        Me.PictureBox53 = New System.Windows.Forms.PictureBox()
        Me.PictureBox53.Location = New Point(441, 16)
        Me.PictureBox53.Name = "PictureBox53"
        Me.PictureBox53.Size = New Size(32, 32)
        Me.PictureBox53.TabIndex = 28
        Me.PictureBox54 = New System.Windows.Forms.PictureBox()
        Me.PictureBox54.Location = New Point(479, 16)
        Me.PictureBox54.Name = "PictureBox54"
        Me.PictureBox54.Size = New Size(32, 32)
        Me.PictureBox54.TabIndex = 29
        Me.Label427 = New System.Windows.Forms.Label()
        Me.Label427.Location = New Point(517, 16)
        Me.Label427.Name = "Label427"
        Me.Label427.Size = New Size(58, 20)
        Me.Label427.TabIndex = 30
        Me.Label427.Text = ""
        Me.Label434 = New System.Windows.Forms.Label()
        Me.Label434.Location = New Point(581, 16)
        Me.Label434.Name = "Label434"
        Me.Label434.Size = New Size(58, 20)
        Me.Label434.TabIndex = 31
        Me.Label434.Text = ""
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox_1)
        Me.GroupBox_periferiche.Controls.Add(Me.Label_tast1)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox_2)
        Me.GroupBox_periferiche.Controls.Add(Me.Label_tast2)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox_3)
        Me.GroupBox_periferiche.Controls.Add(Me.Label_tast3)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox_4)
        Me.GroupBox_periferiche.Controls.Add(Me.Label_tast4)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox_5)
        Me.GroupBox_periferiche.Controls.Add(Me.Label_out1)
        Me.GroupBox_periferiche.Controls.Add(Me.GroupBox9)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox_6)
        Me.GroupBox_periferiche.Controls.Add(Me.Label_out2)
        Me.GroupBox_periferiche.Controls.Add(Me.GroupBox16)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox_7)
        Me.GroupBox_periferiche.Controls.Add(Me.Label_out3)
        Me.GroupBox_periferiche.Controls.Add(Me.GroupBox22)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox_8)
        Me.GroupBox_periferiche.Controls.Add(Me.Label_out4)
        Me.GroupBox_periferiche.Controls.Add(Me.GroupBox23)
        Me.GroupBox_periferiche.Controls.Add(Me.Scelta_Tast)
        Me.GroupBox_periferiche.Controls.Add(Me.Scelta_Out)
        Me.GroupBox_periferiche.Controls.Add(Me.Button_invia_id)
        Me.GroupBox_periferiche.Controls.Add(Me.Button_Scan)
        Me.GroupBox_periferiche.Controls.Add(Me.Stop_scansione)
        Me.GroupBox_periferiche.Controls.Add(Me.Barra_download)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox43)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox52)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox53)
        Me.GroupBox_periferiche.Controls.Add(Me.PictureBox54)
        Me.GroupBox_periferiche.Controls.Add(Me.Label427)
        Me.GroupBox_periferiche.Controls.Add(Me.Label434)
        Me.TabPage10.Controls.Add(Me.GroupBox11)
        Me.TabPage10.Controls.Add(Me.GroupBox12)
        Me.TabPage10.Controls.Add(Me.GroupBox10)
        Me.TabPage10.Controls.Add(Me.Label18)
        Me.TabPage10.Controls.Add(Me.Label164)
        Me.TabPage10.Controls.Add(Me.Label165)
        Me.TabPage10.Controls.Add(Me.GroupBox_periferiche)
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.TabIndex = 1
        Me.TabPage13.Text = "Azioni interne"
        Me.TabPage13.AutoScroll = True
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.GroupBox32.Location = New Point(6, 6)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New Size(1155, 554)
        Me.GroupBox32.TabIndex = 0
        Me.GroupBox32.Text = "Comandi Sms alle periferiche"
        Me.GroupBoxMexSer21 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer21.Location = New Point(6, 20)
        Me.GroupBoxMexSer21.Name = "GroupBoxMexSer21"
        Me.GroupBoxMexSer21.Size = New Size(782, 42)
        Me.GroupBoxMexSer21.TabIndex = 0
        Me.GroupBoxMexSer21.Text = "Azione 1"
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label104.Location = New Point(6, 15)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New Size(58, 20)
        Me.Label104.TabIndex = 0
        Me.Label104.Text = "Nome"
        Me.PictureOUT_Bus1 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus1.Location = New Point(70, 15)
        Me.PictureOUT_Bus1.Name = "PictureOUT_Bus1"
        Me.PictureOUT_Bus1.Size = New Size(24, 24)
        Me.PictureOUT_Bus1.TabIndex = 1
        Me.Text_mexser21 = New System.Windows.Forms.TextBox()
        Me.Text_mexser21.Location = New Point(100, 15)
        Me.Text_mexser21.Name = "Text_mexser21"
        Me.Text_mexser21.Size = New Size(100, 20)
        Me.Text_mexser21.TabIndex = 2
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label145.Location = New Point(206, 15)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New Size(58, 20)
        Me.Label145.TabIndex = 3
        Me.Label145.Text = "Sms"
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox1.Location = New Point(270, 15)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Size(110, 20)
        Me.TextBox1.TabIndex = 4
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label146.Location = New Point(386, 15)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New Size(58, 20)
        Me.Label146.TabIndex = 5
        Me.Label146.Text = "Perif."
        Me.TextPerif1 = New System.Windows.Forms.TextBox()
        Me.TextPerif1.Location = New Point(450, 15)
        Me.TextPerif1.Name = "TextPerif1"
        Me.TextPerif1.Size = New Size(160, 20)
        Me.TextPerif1.TabIndex = 6
        Me.Text_DatoH1 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH1.Location = New Point(616, 15)
        Me.Text_DatoH1.Name = "Text_DatoH1"
        Me.Text_DatoH1.Size = New Size(160, 20)
        Me.Text_DatoH1.TabIndex = 7
        Me.GroupBoxMexSer21.Controls.Add(Me.Label104)
        Me.GroupBoxMexSer21.Controls.Add(Me.PictureOUT_Bus1)
        Me.GroupBoxMexSer21.Controls.Add(Me.Text_mexser21)
        Me.GroupBoxMexSer21.Controls.Add(Me.Label145)
        Me.GroupBoxMexSer21.Controls.Add(Me.TextBox1)
        Me.GroupBoxMexSer21.Controls.Add(Me.Label146)
        Me.GroupBoxMexSer21.Controls.Add(Me.TextPerif1)
        Me.GroupBoxMexSer21.Controls.Add(Me.Text_DatoH1)
        Me.GroupBoxMexSer22 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer22.Location = New Point(6, 67)
        Me.GroupBoxMexSer22.Name = "GroupBoxMexSer22"
        Me.GroupBoxMexSer22.Size = New Size(782, 42)
        Me.GroupBoxMexSer22.TabIndex = 1
        Me.GroupBoxMexSer22.Text = "Azione 2"
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label103.Location = New Point(6, 15)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New Size(58, 20)
        Me.Label103.TabIndex = 0
        Me.Label103.Text = "Nome"
        Me.PictureOUT_Bus2 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus2.Location = New Point(70, 15)
        Me.PictureOUT_Bus2.Name = "PictureOUT_Bus2"
        Me.PictureOUT_Bus2.Size = New Size(24, 24)
        Me.PictureOUT_Bus2.TabIndex = 1
        Me.Text_mexser22 = New System.Windows.Forms.TextBox()
        Me.Text_mexser22.Location = New Point(100, 15)
        Me.Text_mexser22.Name = "Text_mexser22"
        Me.Text_mexser22.Size = New Size(100, 20)
        Me.Text_mexser22.TabIndex = 2
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label147.Location = New Point(206, 15)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New Size(58, 20)
        Me.Label147.TabIndex = 3
        Me.Label147.Text = "Sms"
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox2.Location = New Point(270, 15)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Size(110, 20)
        Me.TextBox2.TabIndex = 4
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label148.Location = New Point(386, 15)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New Size(58, 20)
        Me.Label148.TabIndex = 5
        Me.Label148.Text = "Perif."
        Me.TextPerif2 = New System.Windows.Forms.TextBox()
        Me.TextPerif2.Location = New Point(450, 15)
        Me.TextPerif2.Name = "TextPerif2"
        Me.TextPerif2.Size = New Size(160, 20)
        Me.TextPerif2.TabIndex = 6
        Me.Text_DatoH2 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH2.Location = New Point(616, 15)
        Me.Text_DatoH2.Name = "Text_DatoH2"
        Me.Text_DatoH2.Size = New Size(160, 20)
        Me.Text_DatoH2.TabIndex = 7
        Me.GroupBoxMexSer22.Controls.Add(Me.Label103)
        Me.GroupBoxMexSer22.Controls.Add(Me.PictureOUT_Bus2)
        Me.GroupBoxMexSer22.Controls.Add(Me.Text_mexser22)
        Me.GroupBoxMexSer22.Controls.Add(Me.Label147)
        Me.GroupBoxMexSer22.Controls.Add(Me.TextBox2)
        Me.GroupBoxMexSer22.Controls.Add(Me.Label148)
        Me.GroupBoxMexSer22.Controls.Add(Me.TextPerif2)
        Me.GroupBoxMexSer22.Controls.Add(Me.Text_DatoH2)
        Me.GroupBoxMexSer23 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer23.Location = New Point(6, 114)
        Me.GroupBoxMexSer23.Name = "GroupBoxMexSer23"
        Me.GroupBoxMexSer23.Size = New Size(782, 42)
        Me.GroupBoxMexSer23.TabIndex = 2
        Me.GroupBoxMexSer23.Text = "Azione 3"
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label102.Location = New Point(6, 15)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New Size(58, 20)
        Me.Label102.TabIndex = 0
        Me.Label102.Text = "Nome"
        Me.PictureOUT_Bus3 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus3.Location = New Point(70, 15)
        Me.PictureOUT_Bus3.Name = "PictureOUT_Bus3"
        Me.PictureOUT_Bus3.Size = New Size(24, 24)
        Me.PictureOUT_Bus3.TabIndex = 1
        Me.Text_mexser23 = New System.Windows.Forms.TextBox()
        Me.Text_mexser23.Location = New Point(100, 15)
        Me.Text_mexser23.Name = "Text_mexser23"
        Me.Text_mexser23.Size = New Size(100, 20)
        Me.Text_mexser23.TabIndex = 2
        Me.Label149 = New System.Windows.Forms.Label()
        Me.Label149.Location = New Point(206, 15)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New Size(58, 20)
        Me.Label149.TabIndex = 3
        Me.Label149.Text = "Sms"
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox3.Location = New Point(270, 15)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Size(110, 20)
        Me.TextBox3.TabIndex = 4
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label150.Location = New Point(386, 15)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New Size(58, 20)
        Me.Label150.TabIndex = 5
        Me.Label150.Text = "Perif."
        Me.TextPerif3 = New System.Windows.Forms.TextBox()
        Me.TextPerif3.Location = New Point(450, 15)
        Me.TextPerif3.Name = "TextPerif3"
        Me.TextPerif3.Size = New Size(160, 20)
        Me.TextPerif3.TabIndex = 6
        Me.Text_DatoH3 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH3.Location = New Point(616, 15)
        Me.Text_DatoH3.Name = "Text_DatoH3"
        Me.Text_DatoH3.Size = New Size(160, 20)
        Me.Text_DatoH3.TabIndex = 7
        Me.GroupBoxMexSer23.Controls.Add(Me.Label102)
        Me.GroupBoxMexSer23.Controls.Add(Me.PictureOUT_Bus3)
        Me.GroupBoxMexSer23.Controls.Add(Me.Text_mexser23)
        Me.GroupBoxMexSer23.Controls.Add(Me.Label149)
        Me.GroupBoxMexSer23.Controls.Add(Me.TextBox3)
        Me.GroupBoxMexSer23.Controls.Add(Me.Label150)
        Me.GroupBoxMexSer23.Controls.Add(Me.TextPerif3)
        Me.GroupBoxMexSer23.Controls.Add(Me.Text_DatoH3)
        Me.GroupBoxMexSer24 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer24.Location = New Point(6, 161)
        Me.GroupBoxMexSer24.Name = "GroupBoxMexSer24"
        Me.GroupBoxMexSer24.Size = New Size(776, 42)
        Me.GroupBoxMexSer24.TabIndex = 3
        Me.GroupBoxMexSer24.Text = "Azione 4"
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label46.Location = New Point(6, 15)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New Size(52, 20)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Nome"
        Me.PictureOUT_Bus4 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus4.Location = New Point(64, 15)
        Me.PictureOUT_Bus4.Name = "PictureOUT_Bus4"
        Me.PictureOUT_Bus4.Size = New Size(24, 24)
        Me.PictureOUT_Bus4.TabIndex = 1
        Me.Text_mexser24 = New System.Windows.Forms.TextBox()
        Me.Text_mexser24.Location = New Point(94, 15)
        Me.Text_mexser24.Name = "Text_mexser24"
        Me.Text_mexser24.Size = New Size(100, 20)
        Me.Text_mexser24.TabIndex = 2
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label151.Location = New Point(200, 15)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New Size(58, 20)
        Me.Label151.TabIndex = 3
        Me.Label151.Text = "Sms"
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox4.Location = New Point(264, 15)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Size(110, 20)
        Me.TextBox4.TabIndex = 4
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label152.Location = New Point(380, 15)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New Size(58, 20)
        Me.Label152.TabIndex = 5
        Me.Label152.Text = "Perif."
        Me.TextPerif4 = New System.Windows.Forms.TextBox()
        Me.TextPerif4.Location = New Point(444, 15)
        Me.TextPerif4.Name = "TextPerif4"
        Me.TextPerif4.Size = New Size(160, 20)
        Me.TextPerif4.TabIndex = 6
        Me.Text_DatoH4 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH4.Location = New Point(610, 15)
        Me.Text_DatoH4.Name = "Text_DatoH4"
        Me.Text_DatoH4.Size = New Size(160, 20)
        Me.Text_DatoH4.TabIndex = 7
        Me.GroupBoxMexSer24.Controls.Add(Me.Label46)
        Me.GroupBoxMexSer24.Controls.Add(Me.PictureOUT_Bus4)
        Me.GroupBoxMexSer24.Controls.Add(Me.Text_mexser24)
        Me.GroupBoxMexSer24.Controls.Add(Me.Label151)
        Me.GroupBoxMexSer24.Controls.Add(Me.TextBox4)
        Me.GroupBoxMexSer24.Controls.Add(Me.Label152)
        Me.GroupBoxMexSer24.Controls.Add(Me.TextPerif4)
        Me.GroupBoxMexSer24.Controls.Add(Me.Text_DatoH4)
        Me.GroupBoxMexSer25 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer25.Location = New Point(6, 208)
        Me.GroupBoxMexSer25.Name = "GroupBoxMexSer25"
        Me.GroupBoxMexSer25.Size = New Size(776, 42)
        Me.GroupBoxMexSer25.TabIndex = 4
        Me.GroupBoxMexSer25.Text = "Azione 5"
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label45.Location = New Point(6, 15)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New Size(52, 20)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Nome"
        Me.PictureOUT_Bus5 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus5.Location = New Point(64, 15)
        Me.PictureOUT_Bus5.Name = "PictureOUT_Bus5"
        Me.PictureOUT_Bus5.Size = New Size(24, 24)
        Me.PictureOUT_Bus5.TabIndex = 1
        Me.Text_mexser25 = New System.Windows.Forms.TextBox()
        Me.Text_mexser25.Location = New Point(94, 15)
        Me.Text_mexser25.Name = "Text_mexser25"
        Me.Text_mexser25.Size = New Size(100, 20)
        Me.Text_mexser25.TabIndex = 2
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label153.Location = New Point(200, 15)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New Size(58, 20)
        Me.Label153.TabIndex = 3
        Me.Label153.Text = "Sms"
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox5.Location = New Point(264, 15)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Size(110, 20)
        Me.TextBox5.TabIndex = 4
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label154.Location = New Point(380, 15)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New Size(58, 20)
        Me.Label154.TabIndex = 5
        Me.Label154.Text = "Perif."
        Me.TextPerif5 = New System.Windows.Forms.TextBox()
        Me.TextPerif5.Location = New Point(444, 15)
        Me.TextPerif5.Name = "TextPerif5"
        Me.TextPerif5.Size = New Size(160, 20)
        Me.TextPerif5.TabIndex = 6
        Me.Text_DatoH5 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH5.Location = New Point(610, 15)
        Me.Text_DatoH5.Name = "Text_DatoH5"
        Me.Text_DatoH5.Size = New Size(160, 20)
        Me.Text_DatoH5.TabIndex = 7
        Me.GroupBoxMexSer25.Controls.Add(Me.Label45)
        Me.GroupBoxMexSer25.Controls.Add(Me.PictureOUT_Bus5)
        Me.GroupBoxMexSer25.Controls.Add(Me.Text_mexser25)
        Me.GroupBoxMexSer25.Controls.Add(Me.Label153)
        Me.GroupBoxMexSer25.Controls.Add(Me.TextBox5)
        Me.GroupBoxMexSer25.Controls.Add(Me.Label154)
        Me.GroupBoxMexSer25.Controls.Add(Me.TextPerif5)
        Me.GroupBoxMexSer25.Controls.Add(Me.Text_DatoH5)
        Me.GroupBoxMexSer26 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer26.Location = New Point(6, 255)
        Me.GroupBoxMexSer26.Name = "GroupBoxMexSer26"
        Me.GroupBoxMexSer26.Size = New Size(776, 42)
        Me.GroupBoxMexSer26.TabIndex = 5
        Me.GroupBoxMexSer26.Text = "Azione 6"
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label44.Location = New Point(6, 15)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New Size(52, 20)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Nome"
        Me.PictureOUT_Bus6 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus6.Location = New Point(64, 15)
        Me.PictureOUT_Bus6.Name = "PictureOUT_Bus6"
        Me.PictureOUT_Bus6.Size = New Size(24, 24)
        Me.PictureOUT_Bus6.TabIndex = 1
        Me.Text_mexser26 = New System.Windows.Forms.TextBox()
        Me.Text_mexser26.Location = New Point(94, 15)
        Me.Text_mexser26.Name = "Text_mexser26"
        Me.Text_mexser26.Size = New Size(100, 20)
        Me.Text_mexser26.TabIndex = 2
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label155.Location = New Point(200, 15)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New Size(58, 20)
        Me.Label155.TabIndex = 3
        Me.Label155.Text = "Sms"
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox6.Location = New Point(264, 15)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Size(110, 20)
        Me.TextBox6.TabIndex = 4
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label156.Location = New Point(380, 15)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New Size(58, 20)
        Me.Label156.TabIndex = 5
        Me.Label156.Text = "Perif."
        Me.TextPerif6 = New System.Windows.Forms.TextBox()
        Me.TextPerif6.Location = New Point(444, 15)
        Me.TextPerif6.Name = "TextPerif6"
        Me.TextPerif6.Size = New Size(160, 20)
        Me.TextPerif6.TabIndex = 6
        Me.Text_DatoH6 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH6.Location = New Point(610, 15)
        Me.Text_DatoH6.Name = "Text_DatoH6"
        Me.Text_DatoH6.Size = New Size(160, 20)
        Me.Text_DatoH6.TabIndex = 7
        Me.GroupBoxMexSer26.Controls.Add(Me.Label44)
        Me.GroupBoxMexSer26.Controls.Add(Me.PictureOUT_Bus6)
        Me.GroupBoxMexSer26.Controls.Add(Me.Text_mexser26)
        Me.GroupBoxMexSer26.Controls.Add(Me.Label155)
        Me.GroupBoxMexSer26.Controls.Add(Me.TextBox6)
        Me.GroupBoxMexSer26.Controls.Add(Me.Label156)
        Me.GroupBoxMexSer26.Controls.Add(Me.TextPerif6)
        Me.GroupBoxMexSer26.Controls.Add(Me.Text_DatoH6)
        Me.GroupBoxMexSer27 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer27.Location = New Point(6, 302)
        Me.GroupBoxMexSer27.Name = "GroupBoxMexSer27"
        Me.GroupBoxMexSer27.Size = New Size(782, 42)
        Me.GroupBoxMexSer27.TabIndex = 6
        Me.GroupBoxMexSer27.Text = "Azione 7"
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label115.Location = New Point(6, 15)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New Size(58, 20)
        Me.Label115.TabIndex = 0
        Me.Label115.Text = "Nome"
        Me.PictureOUT_Bus7 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus7.Location = New Point(70, 15)
        Me.PictureOUT_Bus7.Name = "PictureOUT_Bus7"
        Me.PictureOUT_Bus7.Size = New Size(24, 24)
        Me.PictureOUT_Bus7.TabIndex = 1
        Me.Text_mexser27 = New System.Windows.Forms.TextBox()
        Me.Text_mexser27.Location = New Point(100, 15)
        Me.Text_mexser27.Name = "Text_mexser27"
        Me.Text_mexser27.Size = New Size(100, 20)
        Me.Text_mexser27.TabIndex = 2
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label157.Location = New Point(206, 15)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New Size(58, 20)
        Me.Label157.TabIndex = 3
        Me.Label157.Text = "Sms"
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox7.Location = New Point(270, 15)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Size(110, 20)
        Me.TextBox7.TabIndex = 4
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label158.Location = New Point(386, 15)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New Size(58, 20)
        Me.Label158.TabIndex = 5
        Me.Label158.Text = "Perif."
        Me.TextPerif7 = New System.Windows.Forms.TextBox()
        Me.TextPerif7.Location = New Point(450, 15)
        Me.TextPerif7.Name = "TextPerif7"
        Me.TextPerif7.Size = New Size(160, 20)
        Me.TextPerif7.TabIndex = 6
        Me.Text_DatoH7 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH7.Location = New Point(616, 15)
        Me.Text_DatoH7.Name = "Text_DatoH7"
        Me.Text_DatoH7.Size = New Size(160, 20)
        Me.Text_DatoH7.TabIndex = 7
        Me.GroupBoxMexSer27.Controls.Add(Me.Label115)
        Me.GroupBoxMexSer27.Controls.Add(Me.PictureOUT_Bus7)
        Me.GroupBoxMexSer27.Controls.Add(Me.Text_mexser27)
        Me.GroupBoxMexSer27.Controls.Add(Me.Label157)
        Me.GroupBoxMexSer27.Controls.Add(Me.TextBox7)
        Me.GroupBoxMexSer27.Controls.Add(Me.Label158)
        Me.GroupBoxMexSer27.Controls.Add(Me.TextPerif7)
        Me.GroupBoxMexSer27.Controls.Add(Me.Text_DatoH7)
        Me.GroupBoxMexSer28 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer28.Location = New Point(6, 349)
        Me.GroupBoxMexSer28.Name = "GroupBoxMexSer28"
        Me.GroupBoxMexSer28.Size = New Size(782, 42)
        Me.GroupBoxMexSer28.TabIndex = 7
        Me.GroupBoxMexSer28.Text = "Azione 8"
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label114.Location = New Point(6, 15)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New Size(58, 20)
        Me.Label114.TabIndex = 0
        Me.Label114.Text = "Nome"
        Me.PictureOUT_Bus8 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus8.Location = New Point(70, 15)
        Me.PictureOUT_Bus8.Name = "PictureOUT_Bus8"
        Me.PictureOUT_Bus8.Size = New Size(24, 24)
        Me.PictureOUT_Bus8.TabIndex = 1
        Me.Text_mexser28 = New System.Windows.Forms.TextBox()
        Me.Text_mexser28.Location = New Point(100, 15)
        Me.Text_mexser28.Name = "Text_mexser28"
        Me.Text_mexser28.Size = New Size(100, 20)
        Me.Text_mexser28.TabIndex = 2
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label159.Location = New Point(206, 15)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New Size(58, 20)
        Me.Label159.TabIndex = 3
        Me.Label159.Text = "Sms"
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox8.Location = New Point(270, 15)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Size(110, 20)
        Me.TextBox8.TabIndex = 4
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label160.Location = New Point(386, 15)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New Size(58, 20)
        Me.Label160.TabIndex = 5
        Me.Label160.Text = "Perif."
        Me.TextPerif8 = New System.Windows.Forms.TextBox()
        Me.TextPerif8.Location = New Point(450, 15)
        Me.TextPerif8.Name = "TextPerif8"
        Me.TextPerif8.Size = New Size(160, 20)
        Me.TextPerif8.TabIndex = 6
        Me.Text_DatoH8 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH8.Location = New Point(616, 15)
        Me.Text_DatoH8.Name = "Text_DatoH8"
        Me.Text_DatoH8.Size = New Size(160, 20)
        Me.Text_DatoH8.TabIndex = 7
        Me.GroupBoxMexSer28.Controls.Add(Me.Label114)
        Me.GroupBoxMexSer28.Controls.Add(Me.PictureOUT_Bus8)
        Me.GroupBoxMexSer28.Controls.Add(Me.Text_mexser28)
        Me.GroupBoxMexSer28.Controls.Add(Me.Label159)
        Me.GroupBoxMexSer28.Controls.Add(Me.TextBox8)
        Me.GroupBoxMexSer28.Controls.Add(Me.Label160)
        Me.GroupBoxMexSer28.Controls.Add(Me.TextPerif8)
        Me.GroupBoxMexSer28.Controls.Add(Me.Text_DatoH8)
        Me.GroupBoxMexSer29 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer29.Location = New Point(6, 396)
        Me.GroupBoxMexSer29.Name = "GroupBoxMexSer29"
        Me.GroupBoxMexSer29.Size = New Size(782, 42)
        Me.GroupBoxMexSer29.TabIndex = 8
        Me.GroupBoxMexSer29.Text = "Azione 9"
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label113.Location = New Point(6, 15)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New Size(58, 20)
        Me.Label113.TabIndex = 0
        Me.Label113.Text = "Nome"
        Me.PictureOUT_Bus9 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus9.Location = New Point(70, 15)
        Me.PictureOUT_Bus9.Name = "PictureOUT_Bus9"
        Me.PictureOUT_Bus9.Size = New Size(24, 24)
        Me.PictureOUT_Bus9.TabIndex = 1
        Me.Text_mexser29 = New System.Windows.Forms.TextBox()
        Me.Text_mexser29.Location = New Point(100, 15)
        Me.Text_mexser29.Name = "Text_mexser29"
        Me.Text_mexser29.Size = New Size(100, 20)
        Me.Text_mexser29.TabIndex = 2
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label161.Location = New Point(206, 15)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New Size(58, 20)
        Me.Label161.TabIndex = 3
        Me.Label161.Text = "Sms"
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox9.Location = New Point(270, 15)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Size(110, 20)
        Me.TextBox9.TabIndex = 4
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label162.Location = New Point(386, 15)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New Size(58, 20)
        Me.Label162.TabIndex = 5
        Me.Label162.Text = "Perif."
        Me.TextPerif9 = New System.Windows.Forms.TextBox()
        Me.TextPerif9.Location = New Point(450, 15)
        Me.TextPerif9.Name = "TextPerif9"
        Me.TextPerif9.Size = New Size(160, 20)
        Me.TextPerif9.TabIndex = 6
        Me.Text_DatoH9 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH9.Location = New Point(616, 15)
        Me.Text_DatoH9.Name = "Text_DatoH9"
        Me.Text_DatoH9.Size = New Size(160, 20)
        Me.Text_DatoH9.TabIndex = 7
        Me.GroupBoxMexSer29.Controls.Add(Me.Label113)
        Me.GroupBoxMexSer29.Controls.Add(Me.PictureOUT_Bus9)
        Me.GroupBoxMexSer29.Controls.Add(Me.Text_mexser29)
        Me.GroupBoxMexSer29.Controls.Add(Me.Label161)
        Me.GroupBoxMexSer29.Controls.Add(Me.TextBox9)
        Me.GroupBoxMexSer29.Controls.Add(Me.Label162)
        Me.GroupBoxMexSer29.Controls.Add(Me.TextPerif9)
        Me.GroupBoxMexSer29.Controls.Add(Me.Text_DatoH9)
        Me.GroupBoxMexSer30 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer30.Location = New Point(6, 443)
        Me.GroupBoxMexSer30.Name = "GroupBoxMexSer30"
        Me.GroupBoxMexSer30.Size = New Size(782, 42)
        Me.GroupBoxMexSer30.TabIndex = 9
        Me.GroupBoxMexSer30.Text = "Azione 10"
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label112.Location = New Point(6, 15)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New Size(58, 20)
        Me.Label112.TabIndex = 0
        Me.Label112.Text = "Nome"
        Me.PictureOUT_Bus10 = New System.Windows.Forms.PictureBox()
        Me.PictureOUT_Bus10.Location = New Point(70, 15)
        Me.PictureOUT_Bus10.Name = "PictureOUT_Bus10"
        Me.PictureOUT_Bus10.Size = New Size(24, 24)
        Me.PictureOUT_Bus10.TabIndex = 1
        Me.Text_mexser30 = New System.Windows.Forms.TextBox()
        Me.Text_mexser30.Location = New Point(100, 15)
        Me.Text_mexser30.Name = "Text_mexser30"
        Me.Text_mexser30.Size = New Size(100, 20)
        Me.Text_mexser30.TabIndex = 2
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label163.Location = New Point(206, 15)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New Size(58, 20)
        Me.Label163.TabIndex = 3
        Me.Label163.Text = "Sms"
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox10.Location = New Point(270, 15)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Size(110, 20)
        Me.TextBox10.TabIndex = 4
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label166.Location = New Point(386, 15)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New Size(58, 20)
        Me.Label166.TabIndex = 5
        Me.Label166.Text = "Perif."
        Me.TextPerif10 = New System.Windows.Forms.TextBox()
        Me.TextPerif10.Location = New Point(450, 15)
        Me.TextPerif10.Name = "TextPerif10"
        Me.TextPerif10.Size = New Size(160, 20)
        Me.TextPerif10.TabIndex = 6
        Me.Text_DatoH10 = New System.Windows.Forms.TextBox()
        Me.Text_DatoH10.Location = New Point(616, 15)
        Me.Text_DatoH10.Name = "Text_DatoH10"
        Me.Text_DatoH10.Size = New Size(160, 20)
        Me.Text_DatoH10.TabIndex = 7
        Me.GroupBoxMexSer30.Controls.Add(Me.Label112)
        Me.GroupBoxMexSer30.Controls.Add(Me.PictureOUT_Bus10)
        Me.GroupBoxMexSer30.Controls.Add(Me.Text_mexser30)
        Me.GroupBoxMexSer30.Controls.Add(Me.Label163)
        Me.GroupBoxMexSer30.Controls.Add(Me.TextBox10)
        Me.GroupBoxMexSer30.Controls.Add(Me.Label166)
        Me.GroupBoxMexSer30.Controls.Add(Me.TextPerif10)
        Me.GroupBoxMexSer30.Controls.Add(Me.Text_DatoH10)
        Me.Sms_Periferiche = New MTGCComboBox()
        Me.Sms_Periferiche.ColumnNum = 4
        Me.Sms_Periferiche.ColumnWidth = "100; 70; 40; 40"
        Me.Sms_Periferiche.DropDownWidth = 250
        Me.Sms_Periferiche.Location = New Point(829, 33)
        Me.Sms_Periferiche.Name = "Sms_Periferiche"
        Me.Sms_Periferiche.Size = New Size(20, 21)
        Me.Sms_Periferiche.TabIndex = 10
        Me.Label_Parametri = New System.Windows.Forms.Label()
        Me.Label_Parametri.Location = New Point(849, 36)
        Me.Label_Parametri.Name = "Label_Parametri"
        Me.Label_Parametri.Size = New Size(300, 20)
        Me.Label_Parametri.TabIndex = 11
        Me.Label_Parametri.Text = "Azione"
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label124.Location = New Point(6, 490)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New Size(58, 20)
        Me.Label124.TabIndex = 12
        Me.Label124.Text = ""
        Me.Label424 = New System.Windows.Forms.Label()
        Me.Label424.Location = New Point(70, 490)
        Me.Label424.Name = "Label424"
        Me.Label424.Size = New Size(58, 20)
        Me.Label424.TabIndex = 13
        Me.Label424.Text = ""
        Me.Label431 = New System.Windows.Forms.Label()
        Me.Label431.Location = New Point(134, 490)
        Me.Label431.Name = "Label431"
        Me.Label431.Size = New Size(58, 20)
        Me.Label431.TabIndex = 14
        Me.Label431.Text = ""
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24.Location = New Point(198, 490)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New Size(32, 32)
        Me.PictureBox24.TabIndex = 15
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.PictureBox34.Location = New Point(236, 490)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New Size(32, 32)
        Me.PictureBox34.TabIndex = 16
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label167.Location = New Point(6, 528)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New Size(58, 20)
        Me.Label167.TabIndex = 17
        Me.Label167.Text = ""
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label168.Location = New Point(70, 528)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New Size(58, 20)
        Me.Label168.TabIndex = 18
        Me.Label168.Text = ""
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label169.Location = New Point(134, 528)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New Size(58, 20)
        Me.Label169.TabIndex = 19
        Me.Label169.Text = ""
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label170.Location = New Point(198, 528)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New Size(58, 20)
        Me.Label170.TabIndex = 20
        Me.Label170.Text = ""
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label171.Location = New Point(262, 528)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New Size(58, 20)
        Me.Label171.TabIndex = 21
        Me.Label171.Text = ""
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label172.Location = New Point(326, 528)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New Size(58, 20)
        Me.Label172.TabIndex = 22
        Me.Label172.Text = ""
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label285.Location = New Point(390, 528)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New Size(58, 20)
        Me.Label285.TabIndex = 23
        Me.Label285.Text = ""
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label286.Location = New Point(454, 528)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New Size(58, 20)
        Me.Label286.TabIndex = 24
        Me.Label286.Text = ""
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label287.Location = New Point(518, 528)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New Size(58, 20)
        Me.Label287.TabIndex = 25
        Me.Label287.Text = ""
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label288.Location = New Point(582, 528)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New Size(58, 20)
        Me.Label288.TabIndex = 26
        Me.Label288.Text = ""
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer21)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer22)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer23)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer24)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer25)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer26)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer27)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer28)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer29)
        Me.GroupBox32.Controls.Add(Me.GroupBoxMexSer30)
        Me.GroupBox32.Controls.Add(Me.Sms_Periferiche)
        Me.GroupBox32.Controls.Add(Me.Label_Parametri)
        Me.GroupBox32.Controls.Add(Me.Label124)
        Me.GroupBox32.Controls.Add(Me.Label424)
        Me.GroupBox32.Controls.Add(Me.Label431)
        Me.GroupBox32.Controls.Add(Me.PictureBox24)
        Me.GroupBox32.Controls.Add(Me.PictureBox34)
        Me.GroupBox32.Controls.Add(Me.Label167)
        Me.GroupBox32.Controls.Add(Me.Label168)
        Me.GroupBox32.Controls.Add(Me.Label169)
        Me.GroupBox32.Controls.Add(Me.Label170)
        Me.GroupBox32.Controls.Add(Me.Label171)
        Me.GroupBox32.Controls.Add(Me.Label172)
        Me.GroupBox32.Controls.Add(Me.Label285)
        Me.GroupBox32.Controls.Add(Me.Label286)
        Me.GroupBox32.Controls.Add(Me.Label287)
        Me.GroupBox32.Controls.Add(Me.Label288)
        Me.TabPage13.Controls.Add(Me.GroupBox32)
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.TabIndex = 2
        Me.TabPage12.Text = "Messaggi di servizio"
        Me.TabPage12.AutoScroll = True
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label225.Location = New Point(6, 6)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New Size(58, 20)
        Me.Label225.TabIndex = 0
        Me.Label225.Text = ""
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label226.Location = New Point(70, 6)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New Size(58, 20)
        Me.Label226.TabIndex = 1
        Me.Label226.Text = ""
        Me.Label227 = New System.Windows.Forms.Label()
        Me.Label227.Location = New Point(134, 6)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New Size(58, 20)
        Me.Label227.TabIndex = 2
        Me.Label227.Text = ""
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label228.Location = New Point(198, 6)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New Size(58, 20)
        Me.Label228.TabIndex = 3
        Me.Label228.Text = ""
        Me.Label245 = New System.Windows.Forms.Label()
        Me.Label245.Location = New Point(262, 6)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New Size(58, 20)
        Me.Label245.TabIndex = 4
        Me.Label245.Text = ""
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label246.Location = New Point(326, 6)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New Size(58, 20)
        Me.Label246.TabIndex = 5
        Me.Label246.Text = ""
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label247.Location = New Point(390, 6)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New Size(58, 20)
        Me.Label247.TabIndex = 6
        Me.Label247.Text = ""
        Me.Label248 = New System.Windows.Forms.Label()
        Me.Label248.Location = New Point(454, 6)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New Size(58, 20)
        Me.Label248.TabIndex = 7
        Me.Label248.Text = ""
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label249.Location = New Point(518, 6)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New Size(58, 20)
        Me.Label249.TabIndex = 8
        Me.Label249.Text = ""
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label250.Location = New Point(582, 6)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New Size(58, 20)
        Me.Label250.TabIndex = 9
        Me.Label250.Text = ""
        Me.Label251 = New System.Windows.Forms.Label()
        Me.Label251.Location = New Point(646, 6)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New Size(58, 20)
        Me.Label251.TabIndex = 10
        Me.Label251.Text = ""
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label252.Location = New Point(710, 6)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New Size(58, 20)
        Me.Label252.TabIndex = 11
        Me.Label252.Text = ""
        Me.Label277 = New System.Windows.Forms.Label()
        Me.Label277.Location = New Point(774, 6)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New Size(58, 20)
        Me.Label277.TabIndex = 12
        Me.Label277.Text = ""
        Me.Label278 = New System.Windows.Forms.Label()
        Me.Label278.Location = New Point(838, 6)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New Size(58, 20)
        Me.Label278.TabIndex = 13
        Me.Label278.Text = ""
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label279.Location = New Point(902, 6)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New Size(58, 20)
        Me.Label279.TabIndex = 14
        Me.Label279.Text = ""
        Me.Label280 = New System.Windows.Forms.Label()
        Me.Label280.Location = New Point(966, 6)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New Size(58, 20)
        Me.Label280.TabIndex = 15
        Me.Label280.Text = ""
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label281.Location = New Point(1030, 6)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New Size(58, 20)
        Me.Label281.TabIndex = 16
        Me.Label281.Text = ""
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label282.Location = New Point(1094, 6)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New Size(58, 20)
        Me.Label282.TabIndex = 17
        Me.Label282.Text = ""
        Me.Label283 = New System.Windows.Forms.Label()
        Me.Label283.Location = New Point(1158, 6)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New Size(58, 20)
        Me.Label283.TabIndex = 18
        Me.Label283.Text = ""
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label284.Location = New Point(1222, 6)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New Size(58, 20)
        Me.Label284.TabIndex = 19
        Me.Label284.Text = ""
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label253.Location = New Point(6, 32)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New Size(58, 20)
        Me.Label253.TabIndex = 20
        Me.Label253.Text = ""
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label254.Location = New Point(70, 32)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New Size(58, 20)
        Me.Label254.TabIndex = 21
        Me.Label254.Text = ""
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label255.Location = New Point(134, 32)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New Size(58, 20)
        Me.Label255.TabIndex = 22
        Me.Label255.Text = ""
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label256.Location = New Point(198, 32)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New Size(58, 20)
        Me.Label256.TabIndex = 23
        Me.Label256.Text = ""
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label257.Location = New Point(262, 32)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New Size(58, 20)
        Me.Label257.TabIndex = 24
        Me.Label257.Text = ""
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label258.Location = New Point(326, 32)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New Size(58, 20)
        Me.Label258.TabIndex = 25
        Me.Label258.Text = ""
        Me.Label259 = New System.Windows.Forms.Label()
        Me.Label259.Location = New Point(390, 32)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New Size(58, 20)
        Me.Label259.TabIndex = 26
        Me.Label259.Text = ""
        Me.Label260 = New System.Windows.Forms.Label()
        Me.Label260.Location = New Point(454, 32)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New Size(58, 20)
        Me.Label260.TabIndex = 27
        Me.Label260.Text = ""
        Me.GroupBoxMexSer1 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer1.Location = New Point(6, 58)
        Me.GroupBoxMexSer1.Name = "GroupBoxMexSer1"
        Me.GroupBoxMexSer1.Size = New Size(901, 48)
        Me.GroupBoxMexSer1.TabIndex = 28
        Me.GroupBoxMexSer1.Text = "Messaggio 1"
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Location = New Point(6, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New Size(45, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Testo"
        Me.Text_mexser1 = New System.Windows.Forms.TextBox()
        Me.Text_mexser1.Location = New Point(57, 18)
        Me.Text_mexser1.Name = "Text_mexser1"
        Me.Text_mexser1.Size = New Size(200, 20)
        Me.Text_mexser1.TabIndex = 1
        Me.CheckB1 = New System.Windows.Forms.CheckBox()
        Me.CheckB1.Location = New Point(263, 18)
        Me.CheckB1.Name = "CheckB1"
        Me.CheckB1.Size = New Size(70, 20)
        Me.CheckB1.TabIndex = 2
        Me.CheckB1.Text = "Admin 1"
        Me.CheckB2 = New System.Windows.Forms.CheckBox()
        Me.CheckB2.Location = New Point(339, 18)
        Me.CheckB2.Name = "CheckB2"
        Me.CheckB2.Size = New Size(70, 20)
        Me.CheckB2.TabIndex = 3
        Me.CheckB2.Text = "Admin 2"
        Me.CheckB3 = New System.Windows.Forms.CheckBox()
        Me.CheckB3.Location = New Point(415, 18)
        Me.CheckB3.Name = "CheckB3"
        Me.CheckB3.Size = New Size(70, 20)
        Me.CheckB3.TabIndex = 4
        Me.CheckB3.Text = "Admin 3"
        Me.CheckB4 = New System.Windows.Forms.CheckBox()
        Me.CheckB4.Location = New Point(491, 18)
        Me.CheckB4.Name = "CheckB4"
        Me.CheckB4.Size = New Size(70, 20)
        Me.CheckB4.TabIndex = 5
        Me.CheckB4.Text = "Admin 4"
        Me.CheckB5 = New System.Windows.Forms.CheckBox()
        Me.CheckB5.Location = New Point(567, 18)
        Me.CheckB5.Name = "CheckB5"
        Me.CheckB5.Size = New Size(70, 20)
        Me.CheckB5.TabIndex = 6
        Me.CheckB5.Text = "Admin 5"
        Me.CheckB6 = New System.Windows.Forms.CheckBox()
        Me.CheckB6.Location = New Point(643, 18)
        Me.CheckB6.Name = "CheckB6"
        Me.CheckB6.Size = New Size(70, 20)
        Me.CheckB6.TabIndex = 7
        Me.CheckB6.Text = "Admin 6"
        Me.CheckB7 = New System.Windows.Forms.CheckBox()
        Me.CheckB7.Location = New Point(719, 18)
        Me.CheckB7.Name = "CheckB7"
        Me.CheckB7.Size = New Size(70, 20)
        Me.CheckB7.TabIndex = 8
        Me.CheckB7.Text = "Admin 7"
        Me.CheckB8 = New System.Windows.Forms.CheckBox()
        Me.CheckB8.Location = New Point(795, 18)
        Me.CheckB8.Name = "CheckB8"
        Me.CheckB8.Size = New Size(70, 20)
        Me.CheckB8.TabIndex = 9
        Me.CheckB8.Text = "Admin 8"
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5.Location = New Point(871, 18)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New Size(24, 24)
        Me.PictureBox5.TabIndex = 10
        Me.GroupBoxMexSer1.Controls.Add(Me.Label3)
        Me.GroupBoxMexSer1.Controls.Add(Me.Text_mexser1)
        Me.GroupBoxMexSer1.Controls.Add(Me.CheckB1)
        Me.GroupBoxMexSer1.Controls.Add(Me.CheckB2)
        Me.GroupBoxMexSer1.Controls.Add(Me.CheckB3)
        Me.GroupBoxMexSer1.Controls.Add(Me.CheckB4)
        Me.GroupBoxMexSer1.Controls.Add(Me.CheckB5)
        Me.GroupBoxMexSer1.Controls.Add(Me.CheckB6)
        Me.GroupBoxMexSer1.Controls.Add(Me.CheckB7)
        Me.GroupBoxMexSer1.Controls.Add(Me.CheckB8)
        Me.GroupBoxMexSer1.Controls.Add(Me.PictureBox5)
        Me.GroupBoxMexSer2 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer2.Location = New Point(6, 112)
        Me.GroupBoxMexSer2.Name = "GroupBoxMexSer2"
        Me.GroupBoxMexSer2.Size = New Size(913, 44)
        Me.GroupBoxMexSer2.TabIndex = 29
        Me.GroupBoxMexSer2.Text = "Messaggio 2"
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Location = New Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New Size(45, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Testo"
        Me.Text_mexser2 = New System.Windows.Forms.TextBox()
        Me.Text_mexser2.Location = New Point(57, 18)
        Me.Text_mexser2.Name = "Text_mexser2"
        Me.Text_mexser2.Size = New Size(200, 20)
        Me.Text_mexser2.TabIndex = 1
        Me.CheckB9 = New System.Windows.Forms.CheckBox()
        Me.CheckB9.Location = New Point(263, 18)
        Me.CheckB9.Name = "CheckB9"
        Me.CheckB9.Size = New Size(70, 20)
        Me.CheckB9.TabIndex = 2
        Me.CheckB9.Text = "Admin 1"
        Me.CheckB10 = New System.Windows.Forms.CheckBox()
        Me.CheckB10.Location = New Point(339, 18)
        Me.CheckB10.Name = "CheckB10"
        Me.CheckB10.Size = New Size(76, 20)
        Me.CheckB10.TabIndex = 3
        Me.CheckB10.Text = "Admin 2"
        Me.CheckB11 = New System.Windows.Forms.CheckBox()
        Me.CheckB11.Location = New Point(421, 18)
        Me.CheckB11.Name = "CheckB11"
        Me.CheckB11.Size = New Size(76, 20)
        Me.CheckB11.TabIndex = 4
        Me.CheckB11.Text = "Admin 3"
        Me.CheckB12 = New System.Windows.Forms.CheckBox()
        Me.CheckB12.Location = New Point(503, 18)
        Me.CheckB12.Name = "CheckB12"
        Me.CheckB12.Size = New Size(76, 20)
        Me.CheckB12.TabIndex = 5
        Me.CheckB12.Text = "Admin 4"
        Me.CheckB13 = New System.Windows.Forms.CheckBox()
        Me.CheckB13.Location = New Point(585, 18)
        Me.CheckB13.Name = "CheckB13"
        Me.CheckB13.Size = New Size(76, 20)
        Me.CheckB13.TabIndex = 6
        Me.CheckB13.Text = "Admin 5"
        Me.CheckB14 = New System.Windows.Forms.CheckBox()
        Me.CheckB14.Location = New Point(667, 18)
        Me.CheckB14.Name = "CheckB14"
        Me.CheckB14.Size = New Size(76, 20)
        Me.CheckB14.TabIndex = 7
        Me.CheckB14.Text = "Admin 6"
        Me.CheckB15 = New System.Windows.Forms.CheckBox()
        Me.CheckB15.Location = New Point(749, 18)
        Me.CheckB15.Name = "CheckB15"
        Me.CheckB15.Size = New Size(76, 20)
        Me.CheckB15.TabIndex = 8
        Me.CheckB15.Text = "Admin 7"
        Me.CheckB16 = New System.Windows.Forms.CheckBox()
        Me.CheckB16.Location = New Point(831, 18)
        Me.CheckB16.Name = "CheckB16"
        Me.CheckB16.Size = New Size(76, 20)
        Me.CheckB16.TabIndex = 9
        Me.CheckB16.Text = "Admin 8"
        Me.GroupBoxMexSer2.Controls.Add(Me.Label5)
        Me.GroupBoxMexSer2.Controls.Add(Me.Text_mexser2)
        Me.GroupBoxMexSer2.Controls.Add(Me.CheckB9)
        Me.GroupBoxMexSer2.Controls.Add(Me.CheckB10)
        Me.GroupBoxMexSer2.Controls.Add(Me.CheckB11)
        Me.GroupBoxMexSer2.Controls.Add(Me.CheckB12)
        Me.GroupBoxMexSer2.Controls.Add(Me.CheckB13)
        Me.GroupBoxMexSer2.Controls.Add(Me.CheckB14)
        Me.GroupBoxMexSer2.Controls.Add(Me.CheckB15)
        Me.GroupBoxMexSer2.Controls.Add(Me.CheckB16)
        Me.GroupBoxMexSer3 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer3.Location = New Point(6, 162)
        Me.GroupBoxMexSer3.Name = "GroupBoxMexSer3"
        Me.GroupBoxMexSer3.Size = New Size(949, 48)
        Me.GroupBoxMexSer3.TabIndex = 30
        Me.GroupBoxMexSer3.Text = "Messaggio 3"
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Location = New Point(6, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New Size(45, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Testo"
        Me.Text_mexser3 = New System.Windows.Forms.TextBox()
        Me.Text_mexser3.Location = New Point(57, 18)
        Me.Text_mexser3.Name = "Text_mexser3"
        Me.Text_mexser3.Size = New Size(200, 20)
        Me.Text_mexser3.TabIndex = 1
        Me.CheckB17 = New System.Windows.Forms.CheckBox()
        Me.CheckB17.Location = New Point(263, 18)
        Me.CheckB17.Name = "CheckB17"
        Me.CheckB17.Size = New Size(76, 20)
        Me.CheckB17.TabIndex = 2
        Me.CheckB17.Text = "Admin 1"
        Me.CheckB18 = New System.Windows.Forms.CheckBox()
        Me.CheckB18.Location = New Point(345, 18)
        Me.CheckB18.Name = "CheckB18"
        Me.CheckB18.Size = New Size(76, 20)
        Me.CheckB18.TabIndex = 3
        Me.CheckB18.Text = "Admin 2"
        Me.CheckB19 = New System.Windows.Forms.CheckBox()
        Me.CheckB19.Location = New Point(427, 18)
        Me.CheckB19.Name = "CheckB19"
        Me.CheckB19.Size = New Size(76, 20)
        Me.CheckB19.TabIndex = 4
        Me.CheckB19.Text = "Admin 3"
        Me.CheckB20 = New System.Windows.Forms.CheckBox()
        Me.CheckB20.Location = New Point(509, 18)
        Me.CheckB20.Name = "CheckB20"
        Me.CheckB20.Size = New Size(76, 20)
        Me.CheckB20.TabIndex = 5
        Me.CheckB20.Text = "Admin 4"
        Me.CheckB21 = New System.Windows.Forms.CheckBox()
        Me.CheckB21.Location = New Point(591, 18)
        Me.CheckB21.Name = "CheckB21"
        Me.CheckB21.Size = New Size(76, 20)
        Me.CheckB21.TabIndex = 6
        Me.CheckB21.Text = "Admin 5"
        Me.CheckB22 = New System.Windows.Forms.CheckBox()
        Me.CheckB22.Location = New Point(673, 18)
        Me.CheckB22.Name = "CheckB22"
        Me.CheckB22.Size = New Size(76, 20)
        Me.CheckB22.TabIndex = 7
        Me.CheckB22.Text = "Admin 6"
        Me.CheckB23 = New System.Windows.Forms.CheckBox()
        Me.CheckB23.Location = New Point(755, 18)
        Me.CheckB23.Name = "CheckB23"
        Me.CheckB23.Size = New Size(76, 20)
        Me.CheckB23.TabIndex = 8
        Me.CheckB23.Text = "Admin 7"
        Me.CheckB24 = New System.Windows.Forms.CheckBox()
        Me.CheckB24.Location = New Point(837, 18)
        Me.CheckB24.Name = "CheckB24"
        Me.CheckB24.Size = New Size(76, 20)
        Me.CheckB24.TabIndex = 9
        Me.CheckB24.Text = "Admin 8"
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6.Location = New Point(919, 18)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New Size(24, 24)
        Me.PictureBox6.TabIndex = 10
        Me.GroupBoxMexSer3.Controls.Add(Me.Label7)
        Me.GroupBoxMexSer3.Controls.Add(Me.Text_mexser3)
        Me.GroupBoxMexSer3.Controls.Add(Me.CheckB17)
        Me.GroupBoxMexSer3.Controls.Add(Me.CheckB18)
        Me.GroupBoxMexSer3.Controls.Add(Me.CheckB19)
        Me.GroupBoxMexSer3.Controls.Add(Me.CheckB20)
        Me.GroupBoxMexSer3.Controls.Add(Me.CheckB21)
        Me.GroupBoxMexSer3.Controls.Add(Me.CheckB22)
        Me.GroupBoxMexSer3.Controls.Add(Me.CheckB23)
        Me.GroupBoxMexSer3.Controls.Add(Me.CheckB24)
        Me.GroupBoxMexSer3.Controls.Add(Me.PictureBox6)
        Me.GroupBoxMexSer4 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer4.Location = New Point(6, 216)
        Me.GroupBoxMexSer4.Name = "GroupBoxMexSer4"
        Me.GroupBoxMexSer4.Size = New Size(919, 44)
        Me.GroupBoxMexSer4.TabIndex = 31
        Me.GroupBoxMexSer4.Text = "Messaggio 4"
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Location = New Point(6, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New Size(45, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Testo"
        Me.Text_mexser4 = New System.Windows.Forms.TextBox()
        Me.Text_mexser4.Location = New Point(57, 18)
        Me.Text_mexser4.Name = "Text_mexser4"
        Me.Text_mexser4.Size = New Size(200, 20)
        Me.Text_mexser4.TabIndex = 1
        Me.CheckB25 = New System.Windows.Forms.CheckBox()
        Me.CheckB25.Location = New Point(263, 18)
        Me.CheckB25.Name = "CheckB25"
        Me.CheckB25.Size = New Size(76, 20)
        Me.CheckB25.TabIndex = 2
        Me.CheckB25.Text = "Admin 1"
        Me.CheckB26 = New System.Windows.Forms.CheckBox()
        Me.CheckB26.Location = New Point(345, 18)
        Me.CheckB26.Name = "CheckB26"
        Me.CheckB26.Size = New Size(76, 20)
        Me.CheckB26.TabIndex = 3
        Me.CheckB26.Text = "Admin 2"
        Me.CheckB27 = New System.Windows.Forms.CheckBox()
        Me.CheckB27.Location = New Point(427, 18)
        Me.CheckB27.Name = "CheckB27"
        Me.CheckB27.Size = New Size(76, 20)
        Me.CheckB27.TabIndex = 4
        Me.CheckB27.Text = "Admin 3"
        Me.CheckB28 = New System.Windows.Forms.CheckBox()
        Me.CheckB28.Location = New Point(509, 18)
        Me.CheckB28.Name = "CheckB28"
        Me.CheckB28.Size = New Size(76, 20)
        Me.CheckB28.TabIndex = 5
        Me.CheckB28.Text = "Admin 4"
        Me.CheckB29 = New System.Windows.Forms.CheckBox()
        Me.CheckB29.Location = New Point(591, 18)
        Me.CheckB29.Name = "CheckB29"
        Me.CheckB29.Size = New Size(76, 20)
        Me.CheckB29.TabIndex = 6
        Me.CheckB29.Text = "Admin 5"
        Me.CheckB30 = New System.Windows.Forms.CheckBox()
        Me.CheckB30.Location = New Point(673, 18)
        Me.CheckB30.Name = "CheckB30"
        Me.CheckB30.Size = New Size(76, 20)
        Me.CheckB30.TabIndex = 7
        Me.CheckB30.Text = "Admin 6"
        Me.CheckB31 = New System.Windows.Forms.CheckBox()
        Me.CheckB31.Location = New Point(755, 18)
        Me.CheckB31.Name = "CheckB31"
        Me.CheckB31.Size = New Size(76, 20)
        Me.CheckB31.TabIndex = 8
        Me.CheckB31.Text = "Admin 7"
        Me.CheckB32 = New System.Windows.Forms.CheckBox()
        Me.CheckB32.Location = New Point(837, 18)
        Me.CheckB32.Name = "CheckB32"
        Me.CheckB32.Size = New Size(76, 20)
        Me.CheckB32.TabIndex = 9
        Me.CheckB32.Text = "Admin 8"
        Me.GroupBoxMexSer4.Controls.Add(Me.Label6)
        Me.GroupBoxMexSer4.Controls.Add(Me.Text_mexser4)
        Me.GroupBoxMexSer4.Controls.Add(Me.CheckB25)
        Me.GroupBoxMexSer4.Controls.Add(Me.CheckB26)
        Me.GroupBoxMexSer4.Controls.Add(Me.CheckB27)
        Me.GroupBoxMexSer4.Controls.Add(Me.CheckB28)
        Me.GroupBoxMexSer4.Controls.Add(Me.CheckB29)
        Me.GroupBoxMexSer4.Controls.Add(Me.CheckB30)
        Me.GroupBoxMexSer4.Controls.Add(Me.CheckB31)
        Me.GroupBoxMexSer4.Controls.Add(Me.CheckB32)
        Me.GroupBoxMexSer5 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer5.Location = New Point(6, 266)
        Me.GroupBoxMexSer5.Name = "GroupBoxMexSer5"
        Me.GroupBoxMexSer5.Size = New Size(956, 48)
        Me.GroupBoxMexSer5.TabIndex = 32
        Me.GroupBoxMexSer5.Text = "Messaggio 5"
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label17.Location = New Point(6, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New Size(52, 20)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Testo"
        Me.Text_mexser5 = New System.Windows.Forms.TextBox()
        Me.Text_mexser5.Location = New Point(64, 18)
        Me.Text_mexser5.Name = "Text_mexser5"
        Me.Text_mexser5.Size = New Size(200, 20)
        Me.Text_mexser5.TabIndex = 1
        Me.CheckB33 = New System.Windows.Forms.CheckBox()
        Me.CheckB33.Location = New Point(270, 18)
        Me.CheckB33.Name = "CheckB33"
        Me.CheckB33.Size = New Size(76, 20)
        Me.CheckB33.TabIndex = 2
        Me.CheckB33.Text = "Admin 1"
        Me.CheckB34 = New System.Windows.Forms.CheckBox()
        Me.CheckB34.Location = New Point(352, 18)
        Me.CheckB34.Name = "CheckB34"
        Me.CheckB34.Size = New Size(76, 20)
        Me.CheckB34.TabIndex = 3
        Me.CheckB34.Text = "Admin 2"
        Me.CheckB35 = New System.Windows.Forms.CheckBox()
        Me.CheckB35.Location = New Point(434, 18)
        Me.CheckB35.Name = "CheckB35"
        Me.CheckB35.Size = New Size(76, 20)
        Me.CheckB35.TabIndex = 4
        Me.CheckB35.Text = "Admin 3"
        Me.CheckB36 = New System.Windows.Forms.CheckBox()
        Me.CheckB36.Location = New Point(516, 18)
        Me.CheckB36.Name = "CheckB36"
        Me.CheckB36.Size = New Size(76, 20)
        Me.CheckB36.TabIndex = 5
        Me.CheckB36.Text = "Admin 4"
        Me.CheckB37 = New System.Windows.Forms.CheckBox()
        Me.CheckB37.Location = New Point(598, 18)
        Me.CheckB37.Name = "CheckB37"
        Me.CheckB37.Size = New Size(76, 20)
        Me.CheckB37.TabIndex = 6
        Me.CheckB37.Text = "Admin 5"
        Me.CheckB38 = New System.Windows.Forms.CheckBox()
        Me.CheckB38.Location = New Point(680, 18)
        Me.CheckB38.Name = "CheckB38"
        Me.CheckB38.Size = New Size(76, 20)
        Me.CheckB38.TabIndex = 7
        Me.CheckB38.Text = "Admin 6"
        Me.CheckB39 = New System.Windows.Forms.CheckBox()
        Me.CheckB39.Location = New Point(762, 18)
        Me.CheckB39.Name = "CheckB39"
        Me.CheckB39.Size = New Size(76, 20)
        Me.CheckB39.TabIndex = 8
        Me.CheckB39.Text = "Admin 7"
        Me.CheckB40 = New System.Windows.Forms.CheckBox()
        Me.CheckB40.Location = New Point(844, 18)
        Me.CheckB40.Name = "CheckB40"
        Me.CheckB40.Size = New Size(76, 20)
        Me.CheckB40.TabIndex = 9
        Me.CheckB40.Text = "Admin 8"
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12.Location = New Point(926, 18)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New Size(24, 24)
        Me.PictureBox12.TabIndex = 10
        Me.GroupBoxMexSer5.Controls.Add(Me.Label17)
        Me.GroupBoxMexSer5.Controls.Add(Me.Text_mexser5)
        Me.GroupBoxMexSer5.Controls.Add(Me.CheckB33)
        Me.GroupBoxMexSer5.Controls.Add(Me.CheckB34)
        Me.GroupBoxMexSer5.Controls.Add(Me.CheckB35)
        Me.GroupBoxMexSer5.Controls.Add(Me.CheckB36)
        Me.GroupBoxMexSer5.Controls.Add(Me.CheckB37)
        Me.GroupBoxMexSer5.Controls.Add(Me.CheckB38)
        Me.GroupBoxMexSer5.Controls.Add(Me.CheckB39)
        Me.GroupBoxMexSer5.Controls.Add(Me.CheckB40)
        Me.GroupBoxMexSer5.Controls.Add(Me.PictureBox12)
        Me.GroupBoxMexSer6 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer6.Location = New Point(6, 320)
        Me.GroupBoxMexSer6.Name = "GroupBoxMexSer6"
        Me.GroupBoxMexSer6.Size = New Size(986, 48)
        Me.GroupBoxMexSer6.TabIndex = 33
        Me.GroupBoxMexSer6.Text = "Messaggio 6"
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label16.Location = New Point(6, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New Size(52, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Testo"
        Me.Text_mexser6 = New System.Windows.Forms.TextBox()
        Me.Text_mexser6.Location = New Point(64, 18)
        Me.Text_mexser6.Name = "Text_mexser6"
        Me.Text_mexser6.Size = New Size(200, 20)
        Me.Text_mexser6.TabIndex = 1
        Me.CheckB41 = New System.Windows.Forms.CheckBox()
        Me.CheckB41.Location = New Point(270, 18)
        Me.CheckB41.Name = "CheckB41"
        Me.CheckB41.Size = New Size(76, 20)
        Me.CheckB41.TabIndex = 2
        Me.CheckB41.Text = "Admin 1"
        Me.CheckB42 = New System.Windows.Forms.CheckBox()
        Me.CheckB42.Location = New Point(352, 18)
        Me.CheckB42.Name = "CheckB42"
        Me.CheckB42.Size = New Size(76, 20)
        Me.CheckB42.TabIndex = 3
        Me.CheckB42.Text = "Admin 2"
        Me.CheckB43 = New System.Windows.Forms.CheckBox()
        Me.CheckB43.Location = New Point(434, 18)
        Me.CheckB43.Name = "CheckB43"
        Me.CheckB43.Size = New Size(76, 20)
        Me.CheckB43.TabIndex = 4
        Me.CheckB43.Text = "Admin 3"
        Me.CheckB44 = New System.Windows.Forms.CheckBox()
        Me.CheckB44.Location = New Point(516, 18)
        Me.CheckB44.Name = "CheckB44"
        Me.CheckB44.Size = New Size(76, 20)
        Me.CheckB44.TabIndex = 5
        Me.CheckB44.Text = "Admin 4"
        Me.CheckB45 = New System.Windows.Forms.CheckBox()
        Me.CheckB45.Location = New Point(598, 18)
        Me.CheckB45.Name = "CheckB45"
        Me.CheckB45.Size = New Size(76, 20)
        Me.CheckB45.TabIndex = 6
        Me.CheckB45.Text = "Admin 5"
        Me.CheckB46 = New System.Windows.Forms.CheckBox()
        Me.CheckB46.Location = New Point(680, 18)
        Me.CheckB46.Name = "CheckB46"
        Me.CheckB46.Size = New Size(76, 20)
        Me.CheckB46.TabIndex = 7
        Me.CheckB46.Text = "Admin 6"
        Me.CheckB47 = New System.Windows.Forms.CheckBox()
        Me.CheckB47.Location = New Point(762, 18)
        Me.CheckB47.Name = "CheckB47"
        Me.CheckB47.Size = New Size(76, 20)
        Me.CheckB47.TabIndex = 8
        Me.CheckB47.Text = "Admin 7"
        Me.CheckB48 = New System.Windows.Forms.CheckBox()
        Me.CheckB48.Location = New Point(844, 18)
        Me.CheckB48.Name = "CheckB48"
        Me.CheckB48.Size = New Size(76, 20)
        Me.CheckB48.TabIndex = 9
        Me.CheckB48.Text = "Admin 8"
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7.Location = New Point(926, 18)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New Size(24, 24)
        Me.PictureBox7.TabIndex = 10
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8.Location = New Point(956, 18)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New Size(24, 24)
        Me.PictureBox8.TabIndex = 11
        Me.GroupBoxMexSer6.Controls.Add(Me.Label16)
        Me.GroupBoxMexSer6.Controls.Add(Me.Text_mexser6)
        Me.GroupBoxMexSer6.Controls.Add(Me.CheckB41)
        Me.GroupBoxMexSer6.Controls.Add(Me.CheckB42)
        Me.GroupBoxMexSer6.Controls.Add(Me.CheckB43)
        Me.GroupBoxMexSer6.Controls.Add(Me.CheckB44)
        Me.GroupBoxMexSer6.Controls.Add(Me.CheckB45)
        Me.GroupBoxMexSer6.Controls.Add(Me.CheckB46)
        Me.GroupBoxMexSer6.Controls.Add(Me.CheckB47)
        Me.GroupBoxMexSer6.Controls.Add(Me.CheckB48)
        Me.GroupBoxMexSer6.Controls.Add(Me.PictureBox7)
        Me.GroupBoxMexSer6.Controls.Add(Me.PictureBox8)
        Me.GroupBoxMexSer7 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer7.Location = New Point(6, 374)
        Me.GroupBoxMexSer7.Name = "GroupBoxMexSer7"
        Me.GroupBoxMexSer7.Size = New Size(956, 48)
        Me.GroupBoxMexSer7.TabIndex = 34
        Me.GroupBoxMexSer7.Text = "Messaggio 7"
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label15.Location = New Point(6, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New Size(52, 20)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Testo"
        Me.Text_mexser7 = New System.Windows.Forms.TextBox()
        Me.Text_mexser7.Location = New Point(64, 18)
        Me.Text_mexser7.Name = "Text_mexser7"
        Me.Text_mexser7.Size = New Size(200, 20)
        Me.Text_mexser7.TabIndex = 1
        Me.CheckB49 = New System.Windows.Forms.CheckBox()
        Me.CheckB49.Location = New Point(270, 18)
        Me.CheckB49.Name = "CheckB49"
        Me.CheckB49.Size = New Size(76, 20)
        Me.CheckB49.TabIndex = 2
        Me.CheckB49.Text = "Admin 1"
        Me.CheckB50 = New System.Windows.Forms.CheckBox()
        Me.CheckB50.Location = New Point(352, 18)
        Me.CheckB50.Name = "CheckB50"
        Me.CheckB50.Size = New Size(76, 20)
        Me.CheckB50.TabIndex = 3
        Me.CheckB50.Text = "Admin 2"
        Me.CheckB51 = New System.Windows.Forms.CheckBox()
        Me.CheckB51.Location = New Point(434, 18)
        Me.CheckB51.Name = "CheckB51"
        Me.CheckB51.Size = New Size(76, 20)
        Me.CheckB51.TabIndex = 4
        Me.CheckB51.Text = "Admin 3"
        Me.CheckB52 = New System.Windows.Forms.CheckBox()
        Me.CheckB52.Location = New Point(516, 18)
        Me.CheckB52.Name = "CheckB52"
        Me.CheckB52.Size = New Size(76, 20)
        Me.CheckB52.TabIndex = 5
        Me.CheckB52.Text = "Admin 4"
        Me.CheckB53 = New System.Windows.Forms.CheckBox()
        Me.CheckB53.Location = New Point(598, 18)
        Me.CheckB53.Name = "CheckB53"
        Me.CheckB53.Size = New Size(76, 20)
        Me.CheckB53.TabIndex = 6
        Me.CheckB53.Text = "Admin 5"
        Me.CheckB54 = New System.Windows.Forms.CheckBox()
        Me.CheckB54.Location = New Point(680, 18)
        Me.CheckB54.Name = "CheckB54"
        Me.CheckB54.Size = New Size(76, 20)
        Me.CheckB54.TabIndex = 7
        Me.CheckB54.Text = "Admin 6"
        Me.CheckB55 = New System.Windows.Forms.CheckBox()
        Me.CheckB55.Location = New Point(762, 18)
        Me.CheckB55.Name = "CheckB55"
        Me.CheckB55.Size = New Size(76, 20)
        Me.CheckB55.TabIndex = 8
        Me.CheckB55.Text = "Admin 7"
        Me.CheckB56 = New System.Windows.Forms.CheckBox()
        Me.CheckB56.Location = New Point(844, 18)
        Me.CheckB56.Name = "CheckB56"
        Me.CheckB56.Size = New Size(76, 20)
        Me.CheckB56.TabIndex = 9
        Me.CheckB56.Text = "Admin 8"
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11.Location = New Point(926, 18)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New Size(24, 24)
        Me.PictureBox11.TabIndex = 10
        Me.GroupBoxMexSer7.Controls.Add(Me.Label15)
        Me.GroupBoxMexSer7.Controls.Add(Me.Text_mexser7)
        Me.GroupBoxMexSer7.Controls.Add(Me.CheckB49)
        Me.GroupBoxMexSer7.Controls.Add(Me.CheckB50)
        Me.GroupBoxMexSer7.Controls.Add(Me.CheckB51)
        Me.GroupBoxMexSer7.Controls.Add(Me.CheckB52)
        Me.GroupBoxMexSer7.Controls.Add(Me.CheckB53)
        Me.GroupBoxMexSer7.Controls.Add(Me.CheckB54)
        Me.GroupBoxMexSer7.Controls.Add(Me.CheckB55)
        Me.GroupBoxMexSer7.Controls.Add(Me.CheckB56)
        Me.GroupBoxMexSer7.Controls.Add(Me.PictureBox11)
        Me.GroupBoxMexSer8 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer8.Location = New Point(6, 428)
        Me.GroupBoxMexSer8.Name = "GroupBoxMexSer8"
        Me.GroupBoxMexSer8.Size = New Size(926, 44)
        Me.GroupBoxMexSer8.TabIndex = 35
        Me.GroupBoxMexSer8.Text = "Messaggio 8"
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label14.Location = New Point(6, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New Size(52, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Testo"
        Me.Text_mexser8 = New System.Windows.Forms.TextBox()
        Me.Text_mexser8.Location = New Point(64, 18)
        Me.Text_mexser8.Name = "Text_mexser8"
        Me.Text_mexser8.Size = New Size(200, 20)
        Me.Text_mexser8.TabIndex = 1
        Me.CheckB57 = New System.Windows.Forms.CheckBox()
        Me.CheckB57.Location = New Point(270, 18)
        Me.CheckB57.Name = "CheckB57"
        Me.CheckB57.Size = New Size(76, 20)
        Me.CheckB57.TabIndex = 2
        Me.CheckB57.Text = "Admin 1"
        Me.CheckB58 = New System.Windows.Forms.CheckBox()
        Me.CheckB58.Location = New Point(352, 18)
        Me.CheckB58.Name = "CheckB58"
        Me.CheckB58.Size = New Size(76, 20)
        Me.CheckB58.TabIndex = 3
        Me.CheckB58.Text = "Admin 2"
        Me.CheckB59 = New System.Windows.Forms.CheckBox()
        Me.CheckB59.Location = New Point(434, 18)
        Me.CheckB59.Name = "CheckB59"
        Me.CheckB59.Size = New Size(76, 20)
        Me.CheckB59.TabIndex = 4
        Me.CheckB59.Text = "Admin 3"
        Me.CheckB60 = New System.Windows.Forms.CheckBox()
        Me.CheckB60.Location = New Point(516, 18)
        Me.CheckB60.Name = "CheckB60"
        Me.CheckB60.Size = New Size(76, 20)
        Me.CheckB60.TabIndex = 5
        Me.CheckB60.Text = "Admin 4"
        Me.CheckB61 = New System.Windows.Forms.CheckBox()
        Me.CheckB61.Location = New Point(598, 18)
        Me.CheckB61.Name = "CheckB61"
        Me.CheckB61.Size = New Size(76, 20)
        Me.CheckB61.TabIndex = 6
        Me.CheckB61.Text = "Admin 5"
        Me.CheckB62 = New System.Windows.Forms.CheckBox()
        Me.CheckB62.Location = New Point(680, 18)
        Me.CheckB62.Name = "CheckB62"
        Me.CheckB62.Size = New Size(76, 20)
        Me.CheckB62.TabIndex = 7
        Me.CheckB62.Text = "Admin 6"
        Me.CheckB63 = New System.Windows.Forms.CheckBox()
        Me.CheckB63.Location = New Point(762, 18)
        Me.CheckB63.Name = "CheckB63"
        Me.CheckB63.Size = New Size(76, 20)
        Me.CheckB63.TabIndex = 8
        Me.CheckB63.Text = "Admin 7"
        Me.CheckB64 = New System.Windows.Forms.CheckBox()
        Me.CheckB64.Location = New Point(844, 18)
        Me.CheckB64.Name = "CheckB64"
        Me.CheckB64.Size = New Size(76, 20)
        Me.CheckB64.TabIndex = 9
        Me.CheckB64.Text = "Admin 8"
        Me.GroupBoxMexSer8.Controls.Add(Me.Label14)
        Me.GroupBoxMexSer8.Controls.Add(Me.Text_mexser8)
        Me.GroupBoxMexSer8.Controls.Add(Me.CheckB57)
        Me.GroupBoxMexSer8.Controls.Add(Me.CheckB58)
        Me.GroupBoxMexSer8.Controls.Add(Me.CheckB59)
        Me.GroupBoxMexSer8.Controls.Add(Me.CheckB60)
        Me.GroupBoxMexSer8.Controls.Add(Me.CheckB61)
        Me.GroupBoxMexSer8.Controls.Add(Me.CheckB62)
        Me.GroupBoxMexSer8.Controls.Add(Me.CheckB63)
        Me.GroupBoxMexSer8.Controls.Add(Me.CheckB64)
        Me.GroupBoxMexSer9 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer9.Location = New Point(6, 478)
        Me.GroupBoxMexSer9.Name = "GroupBoxMexSer9"
        Me.GroupBoxMexSer9.Size = New Size(986, 48)
        Me.GroupBoxMexSer9.TabIndex = 36
        Me.GroupBoxMexSer9.Text = "Messaggio 9"
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label41.Location = New Point(6, 18)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New Size(52, 20)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Testo"
        Me.Text_mexser9 = New System.Windows.Forms.TextBox()
        Me.Text_mexser9.Location = New Point(64, 18)
        Me.Text_mexser9.Name = "Text_mexser9"
        Me.Text_mexser9.Size = New Size(200, 20)
        Me.Text_mexser9.TabIndex = 1
        Me.CheckB65 = New System.Windows.Forms.CheckBox()
        Me.CheckB65.Location = New Point(270, 18)
        Me.CheckB65.Name = "CheckB65"
        Me.CheckB65.Size = New Size(76, 20)
        Me.CheckB65.TabIndex = 2
        Me.CheckB65.Text = "Admin 1"
        Me.CheckB66 = New System.Windows.Forms.CheckBox()
        Me.CheckB66.Location = New Point(352, 18)
        Me.CheckB66.Name = "CheckB66"
        Me.CheckB66.Size = New Size(76, 20)
        Me.CheckB66.TabIndex = 3
        Me.CheckB66.Text = "Admin 2"
        Me.CheckB67 = New System.Windows.Forms.CheckBox()
        Me.CheckB67.Location = New Point(434, 18)
        Me.CheckB67.Name = "CheckB67"
        Me.CheckB67.Size = New Size(76, 20)
        Me.CheckB67.TabIndex = 4
        Me.CheckB67.Text = "Admin 3"
        Me.CheckB68 = New System.Windows.Forms.CheckBox()
        Me.CheckB68.Location = New Point(516, 18)
        Me.CheckB68.Name = "CheckB68"
        Me.CheckB68.Size = New Size(76, 20)
        Me.CheckB68.TabIndex = 5
        Me.CheckB68.Text = "Admin 4"
        Me.CheckB69 = New System.Windows.Forms.CheckBox()
        Me.CheckB69.Location = New Point(598, 18)
        Me.CheckB69.Name = "CheckB69"
        Me.CheckB69.Size = New Size(76, 20)
        Me.CheckB69.TabIndex = 6
        Me.CheckB69.Text = "Admin 5"
        Me.CheckB70 = New System.Windows.Forms.CheckBox()
        Me.CheckB70.Location = New Point(680, 18)
        Me.CheckB70.Name = "CheckB70"
        Me.CheckB70.Size = New Size(76, 20)
        Me.CheckB70.TabIndex = 7
        Me.CheckB70.Text = "Admin 6"
        Me.CheckB71 = New System.Windows.Forms.CheckBox()
        Me.CheckB71.Location = New Point(762, 18)
        Me.CheckB71.Name = "CheckB71"
        Me.CheckB71.Size = New Size(76, 20)
        Me.CheckB71.TabIndex = 8
        Me.CheckB71.Text = "Admin 7"
        Me.CheckB72 = New System.Windows.Forms.CheckBox()
        Me.CheckB72.Location = New Point(844, 18)
        Me.CheckB72.Name = "CheckB72"
        Me.CheckB72.Size = New Size(76, 20)
        Me.CheckB72.TabIndex = 9
        Me.CheckB72.Text = "Admin 8"
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9.Location = New Point(926, 18)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New Size(24, 24)
        Me.PictureBox9.TabIndex = 10
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10.Location = New Point(956, 18)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New Size(24, 24)
        Me.PictureBox10.TabIndex = 11
        Me.GroupBoxMexSer9.Controls.Add(Me.Label41)
        Me.GroupBoxMexSer9.Controls.Add(Me.Text_mexser9)
        Me.GroupBoxMexSer9.Controls.Add(Me.CheckB65)
        Me.GroupBoxMexSer9.Controls.Add(Me.CheckB66)
        Me.GroupBoxMexSer9.Controls.Add(Me.CheckB67)
        Me.GroupBoxMexSer9.Controls.Add(Me.CheckB68)
        Me.GroupBoxMexSer9.Controls.Add(Me.CheckB69)
        Me.GroupBoxMexSer9.Controls.Add(Me.CheckB70)
        Me.GroupBoxMexSer9.Controls.Add(Me.CheckB71)
        Me.GroupBoxMexSer9.Controls.Add(Me.CheckB72)
        Me.GroupBoxMexSer9.Controls.Add(Me.PictureBox9)
        Me.GroupBoxMexSer9.Controls.Add(Me.PictureBox10)
        Me.GroupBoxMexSer10 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer10.Location = New Point(6, 532)
        Me.GroupBoxMexSer10.Name = "GroupBoxMexSer10"
        Me.GroupBoxMexSer10.Size = New Size(926, 44)
        Me.GroupBoxMexSer10.TabIndex = 37
        Me.GroupBoxMexSer10.Text = "Messaggio 10"
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label40.Location = New Point(6, 18)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New Size(52, 20)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Testo"
        Me.Text_mexser10 = New System.Windows.Forms.TextBox()
        Me.Text_mexser10.Location = New Point(64, 18)
        Me.Text_mexser10.Name = "Text_mexser10"
        Me.Text_mexser10.Size = New Size(200, 20)
        Me.Text_mexser10.TabIndex = 1
        Me.CheckB73 = New System.Windows.Forms.CheckBox()
        Me.CheckB73.Location = New Point(270, 18)
        Me.CheckB73.Name = "CheckB73"
        Me.CheckB73.Size = New Size(76, 20)
        Me.CheckB73.TabIndex = 2
        Me.CheckB73.Text = "Admin 1"
        Me.CheckB74 = New System.Windows.Forms.CheckBox()
        Me.CheckB74.Location = New Point(352, 18)
        Me.CheckB74.Name = "CheckB74"
        Me.CheckB74.Size = New Size(76, 20)
        Me.CheckB74.TabIndex = 3
        Me.CheckB74.Text = "Admin 2"
        Me.CheckB75 = New System.Windows.Forms.CheckBox()
        Me.CheckB75.Location = New Point(434, 18)
        Me.CheckB75.Name = "CheckB75"
        Me.CheckB75.Size = New Size(76, 20)
        Me.CheckB75.TabIndex = 4
        Me.CheckB75.Text = "Admin 3"
        Me.CheckB76 = New System.Windows.Forms.CheckBox()
        Me.CheckB76.Location = New Point(516, 18)
        Me.CheckB76.Name = "CheckB76"
        Me.CheckB76.Size = New Size(76, 20)
        Me.CheckB76.TabIndex = 5
        Me.CheckB76.Text = "Admin 4"
        Me.CheckB77 = New System.Windows.Forms.CheckBox()
        Me.CheckB77.Location = New Point(598, 18)
        Me.CheckB77.Name = "CheckB77"
        Me.CheckB77.Size = New Size(76, 20)
        Me.CheckB77.TabIndex = 6
        Me.CheckB77.Text = "Admin 5"
        Me.CheckB78 = New System.Windows.Forms.CheckBox()
        Me.CheckB78.Location = New Point(680, 18)
        Me.CheckB78.Name = "CheckB78"
        Me.CheckB78.Size = New Size(76, 20)
        Me.CheckB78.TabIndex = 7
        Me.CheckB78.Text = "Admin 6"
        Me.CheckB79 = New System.Windows.Forms.CheckBox()
        Me.CheckB79.Location = New Point(762, 18)
        Me.CheckB79.Name = "CheckB79"
        Me.CheckB79.Size = New Size(76, 20)
        Me.CheckB79.TabIndex = 8
        Me.CheckB79.Text = "Admin 7"
        Me.CheckB80 = New System.Windows.Forms.CheckBox()
        Me.CheckB80.Location = New Point(844, 18)
        Me.CheckB80.Name = "CheckB80"
        Me.CheckB80.Size = New Size(76, 20)
        Me.CheckB80.TabIndex = 9
        Me.CheckB80.Text = "Admin 8"
        Me.GroupBoxMexSer10.Controls.Add(Me.Label40)
        Me.GroupBoxMexSer10.Controls.Add(Me.Text_mexser10)
        Me.GroupBoxMexSer10.Controls.Add(Me.CheckB73)
        Me.GroupBoxMexSer10.Controls.Add(Me.CheckB74)
        Me.GroupBoxMexSer10.Controls.Add(Me.CheckB75)
        Me.GroupBoxMexSer10.Controls.Add(Me.CheckB76)
        Me.GroupBoxMexSer10.Controls.Add(Me.CheckB77)
        Me.GroupBoxMexSer10.Controls.Add(Me.CheckB78)
        Me.GroupBoxMexSer10.Controls.Add(Me.CheckB79)
        Me.GroupBoxMexSer10.Controls.Add(Me.CheckB80)
        Me.GroupBoxMexSer11 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer11.Location = New Point(6, 582)
        Me.GroupBoxMexSer11.Name = "GroupBoxMexSer11"
        Me.GroupBoxMexSer11.Size = New Size(986, 48)
        Me.GroupBoxMexSer11.TabIndex = 38
        Me.GroupBoxMexSer11.Text = "Messaggio 11"
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label39.Location = New Point(6, 18)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New Size(52, 20)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Testo"
        Me.Text_mexser11 = New System.Windows.Forms.TextBox()
        Me.Text_mexser11.Location = New Point(64, 18)
        Me.Text_mexser11.Name = "Text_mexser11"
        Me.Text_mexser11.Size = New Size(200, 20)
        Me.Text_mexser11.TabIndex = 1
        Me.CheckB81 = New System.Windows.Forms.CheckBox()
        Me.CheckB81.Location = New Point(270, 18)
        Me.CheckB81.Name = "CheckB81"
        Me.CheckB81.Size = New Size(76, 20)
        Me.CheckB81.TabIndex = 2
        Me.CheckB81.Text = "Admin 1"
        Me.CheckB82 = New System.Windows.Forms.CheckBox()
        Me.CheckB82.Location = New Point(352, 18)
        Me.CheckB82.Name = "CheckB82"
        Me.CheckB82.Size = New Size(76, 20)
        Me.CheckB82.TabIndex = 3
        Me.CheckB82.Text = "Admin 2"
        Me.CheckB83 = New System.Windows.Forms.CheckBox()
        Me.CheckB83.Location = New Point(434, 18)
        Me.CheckB83.Name = "CheckB83"
        Me.CheckB83.Size = New Size(76, 20)
        Me.CheckB83.TabIndex = 4
        Me.CheckB83.Text = "Admin 3"
        Me.CheckB84 = New System.Windows.Forms.CheckBox()
        Me.CheckB84.Location = New Point(516, 18)
        Me.CheckB84.Name = "CheckB84"
        Me.CheckB84.Size = New Size(76, 20)
        Me.CheckB84.TabIndex = 5
        Me.CheckB84.Text = "Admin 4"
        Me.CheckB85 = New System.Windows.Forms.CheckBox()
        Me.CheckB85.Location = New Point(598, 18)
        Me.CheckB85.Name = "CheckB85"
        Me.CheckB85.Size = New Size(76, 20)
        Me.CheckB85.TabIndex = 6
        Me.CheckB85.Text = "Admin 5"
        Me.CheckB86 = New System.Windows.Forms.CheckBox()
        Me.CheckB86.Location = New Point(680, 18)
        Me.CheckB86.Name = "CheckB86"
        Me.CheckB86.Size = New Size(76, 20)
        Me.CheckB86.TabIndex = 7
        Me.CheckB86.Text = "Admin 6"
        Me.CheckB87 = New System.Windows.Forms.CheckBox()
        Me.CheckB87.Location = New Point(762, 18)
        Me.CheckB87.Name = "CheckB87"
        Me.CheckB87.Size = New Size(76, 20)
        Me.CheckB87.TabIndex = 8
        Me.CheckB87.Text = "Admin 7"
        Me.CheckB88 = New System.Windows.Forms.CheckBox()
        Me.CheckB88.Location = New Point(844, 18)
        Me.CheckB88.Name = "CheckB88"
        Me.CheckB88.Size = New Size(76, 20)
        Me.CheckB88.TabIndex = 9
        Me.CheckB88.Text = "Admin 8"
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15.Location = New Point(926, 18)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New Size(24, 24)
        Me.PictureBox15.TabIndex = 10
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16.Location = New Point(956, 18)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New Size(24, 24)
        Me.PictureBox16.TabIndex = 11
        Me.GroupBoxMexSer11.Controls.Add(Me.Label39)
        Me.GroupBoxMexSer11.Controls.Add(Me.Text_mexser11)
        Me.GroupBoxMexSer11.Controls.Add(Me.CheckB81)
        Me.GroupBoxMexSer11.Controls.Add(Me.CheckB82)
        Me.GroupBoxMexSer11.Controls.Add(Me.CheckB83)
        Me.GroupBoxMexSer11.Controls.Add(Me.CheckB84)
        Me.GroupBoxMexSer11.Controls.Add(Me.CheckB85)
        Me.GroupBoxMexSer11.Controls.Add(Me.CheckB86)
        Me.GroupBoxMexSer11.Controls.Add(Me.CheckB87)
        Me.GroupBoxMexSer11.Controls.Add(Me.CheckB88)
        Me.GroupBoxMexSer11.Controls.Add(Me.PictureBox15)
        Me.GroupBoxMexSer11.Controls.Add(Me.PictureBox16)
        Me.GroupBoxMexSer12 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer12.Location = New Point(6, 636)
        Me.GroupBoxMexSer12.Name = "GroupBoxMexSer12"
        Me.GroupBoxMexSer12.Size = New Size(926, 44)
        Me.GroupBoxMexSer12.TabIndex = 39
        Me.GroupBoxMexSer12.Text = "Messaggio 12"
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label38.Location = New Point(6, 18)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New Size(52, 20)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Testo"
        Me.Text_mexser12 = New System.Windows.Forms.TextBox()
        Me.Text_mexser12.Location = New Point(64, 18)
        Me.Text_mexser12.Name = "Text_mexser12"
        Me.Text_mexser12.Size = New Size(200, 20)
        Me.Text_mexser12.TabIndex = 1
        Me.CheckB89 = New System.Windows.Forms.CheckBox()
        Me.CheckB89.Location = New Point(270, 18)
        Me.CheckB89.Name = "CheckB89"
        Me.CheckB89.Size = New Size(76, 20)
        Me.CheckB89.TabIndex = 2
        Me.CheckB89.Text = "Admin 1"
        Me.CheckB90 = New System.Windows.Forms.CheckBox()
        Me.CheckB90.Location = New Point(352, 18)
        Me.CheckB90.Name = "CheckB90"
        Me.CheckB90.Size = New Size(76, 20)
        Me.CheckB90.TabIndex = 3
        Me.CheckB90.Text = "Admin 2"
        Me.CheckB91 = New System.Windows.Forms.CheckBox()
        Me.CheckB91.Location = New Point(434, 18)
        Me.CheckB91.Name = "CheckB91"
        Me.CheckB91.Size = New Size(76, 20)
        Me.CheckB91.TabIndex = 4
        Me.CheckB91.Text = "Admin 3"
        Me.CheckB92 = New System.Windows.Forms.CheckBox()
        Me.CheckB92.Location = New Point(516, 18)
        Me.CheckB92.Name = "CheckB92"
        Me.CheckB92.Size = New Size(76, 20)
        Me.CheckB92.TabIndex = 5
        Me.CheckB92.Text = "Admin 4"
        Me.CheckB93 = New System.Windows.Forms.CheckBox()
        Me.CheckB93.Location = New Point(598, 18)
        Me.CheckB93.Name = "CheckB93"
        Me.CheckB93.Size = New Size(76, 20)
        Me.CheckB93.TabIndex = 6
        Me.CheckB93.Text = "Admin 5"
        Me.CheckB94 = New System.Windows.Forms.CheckBox()
        Me.CheckB94.Location = New Point(680, 18)
        Me.CheckB94.Name = "CheckB94"
        Me.CheckB94.Size = New Size(76, 20)
        Me.CheckB94.TabIndex = 7
        Me.CheckB94.Text = "Admin 6"
        Me.CheckB95 = New System.Windows.Forms.CheckBox()
        Me.CheckB95.Location = New Point(762, 18)
        Me.CheckB95.Name = "CheckB95"
        Me.CheckB95.Size = New Size(76, 20)
        Me.CheckB95.TabIndex = 8
        Me.CheckB95.Text = "Admin 7"
        Me.CheckB96 = New System.Windows.Forms.CheckBox()
        Me.CheckB96.Location = New Point(844, 18)
        Me.CheckB96.Name = "CheckB96"
        Me.CheckB96.Size = New Size(76, 20)
        Me.CheckB96.TabIndex = 9
        Me.CheckB96.Text = "Admin 8"
        Me.GroupBoxMexSer12.Controls.Add(Me.Label38)
        Me.GroupBoxMexSer12.Controls.Add(Me.Text_mexser12)
        Me.GroupBoxMexSer12.Controls.Add(Me.CheckB89)
        Me.GroupBoxMexSer12.Controls.Add(Me.CheckB90)
        Me.GroupBoxMexSer12.Controls.Add(Me.CheckB91)
        Me.GroupBoxMexSer12.Controls.Add(Me.CheckB92)
        Me.GroupBoxMexSer12.Controls.Add(Me.CheckB93)
        Me.GroupBoxMexSer12.Controls.Add(Me.CheckB94)
        Me.GroupBoxMexSer12.Controls.Add(Me.CheckB95)
        Me.GroupBoxMexSer12.Controls.Add(Me.CheckB96)
        Me.GroupBoxMexSer13 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer13.Location = New Point(6, 686)
        Me.GroupBoxMexSer13.Name = "GroupBoxMexSer13"
        Me.GroupBoxMexSer13.Size = New Size(991, 48)
        Me.GroupBoxMexSer13.TabIndex = 40
        Me.GroupBoxMexSer13.Text = "Messaggio 13"
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label42.Location = New Point(6, 18)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New Size(52, 20)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Testo"
        Me.Text_mexser13 = New System.Windows.Forms.TextBox()
        Me.Text_mexser13.Location = New Point(64, 18)
        Me.Text_mexser13.Name = "Text_mexser13"
        Me.Text_mexser13.Size = New Size(200, 20)
        Me.Text_mexser13.TabIndex = 1
        Me.CheckB97 = New System.Windows.Forms.CheckBox()
        Me.CheckB97.Location = New Point(270, 18)
        Me.CheckB97.Name = "CheckB97"
        Me.CheckB97.Size = New Size(76, 20)
        Me.CheckB97.TabIndex = 2
        Me.CheckB97.Text = "Admin 1"
        Me.CheckB98 = New System.Windows.Forms.CheckBox()
        Me.CheckB98.Location = New Point(352, 18)
        Me.CheckB98.Name = "CheckB98"
        Me.CheckB98.Size = New Size(76, 20)
        Me.CheckB98.TabIndex = 3
        Me.CheckB98.Text = "Admin 2"
        Me.CheckB99 = New System.Windows.Forms.CheckBox()
        Me.CheckB99.Location = New Point(434, 18)
        Me.CheckB99.Name = "CheckB99"
        Me.CheckB99.Size = New Size(76, 20)
        Me.CheckB99.TabIndex = 4
        Me.CheckB99.Text = "Admin 3"
        Me.CheckB100 = New System.Windows.Forms.CheckBox()
        Me.CheckB100.Location = New Point(516, 18)
        Me.CheckB100.Name = "CheckB100"
        Me.CheckB100.Size = New Size(83, 20)
        Me.CheckB100.TabIndex = 5
        Me.CheckB100.Text = "Admin 4"
        Me.CheckB101 = New System.Windows.Forms.CheckBox()
        Me.CheckB101.Location = New Point(605, 18)
        Me.CheckB101.Name = "CheckB101"
        Me.CheckB101.Size = New Size(83, 20)
        Me.CheckB101.TabIndex = 6
        Me.CheckB101.Text = "Admin 5"
        Me.CheckB102 = New System.Windows.Forms.CheckBox()
        Me.CheckB102.Location = New Point(694, 18)
        Me.CheckB102.Name = "CheckB102"
        Me.CheckB102.Size = New Size(83, 20)
        Me.CheckB102.TabIndex = 7
        Me.CheckB102.Text = "Admin 6"
        Me.CheckB103 = New System.Windows.Forms.CheckBox()
        Me.CheckB103.Location = New Point(783, 18)
        Me.CheckB103.Name = "CheckB103"
        Me.CheckB103.Size = New Size(83, 20)
        Me.CheckB103.TabIndex = 8
        Me.CheckB103.Text = "Admin 7"
        Me.CheckB104 = New System.Windows.Forms.CheckBox()
        Me.CheckB104.Location = New Point(872, 18)
        Me.CheckB104.Name = "CheckB104"
        Me.CheckB104.Size = New Size(83, 20)
        Me.CheckB104.TabIndex = 9
        Me.CheckB104.Text = "Admin 8"
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13.Location = New Point(961, 18)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New Size(24, 24)
        Me.PictureBox13.TabIndex = 10
        Me.GroupBoxMexSer13.Controls.Add(Me.Label42)
        Me.GroupBoxMexSer13.Controls.Add(Me.Text_mexser13)
        Me.GroupBoxMexSer13.Controls.Add(Me.CheckB97)
        Me.GroupBoxMexSer13.Controls.Add(Me.CheckB98)
        Me.GroupBoxMexSer13.Controls.Add(Me.CheckB99)
        Me.GroupBoxMexSer13.Controls.Add(Me.CheckB100)
        Me.GroupBoxMexSer13.Controls.Add(Me.CheckB101)
        Me.GroupBoxMexSer13.Controls.Add(Me.CheckB102)
        Me.GroupBoxMexSer13.Controls.Add(Me.CheckB103)
        Me.GroupBoxMexSer13.Controls.Add(Me.CheckB104)
        Me.GroupBoxMexSer13.Controls.Add(Me.PictureBox13)
        Me.GroupBoxMexSer14 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer14.Location = New Point(6, 740)
        Me.GroupBoxMexSer14.Name = "GroupBoxMexSer14"
        Me.GroupBoxMexSer14.Size = New Size(1066, 74)
        Me.GroupBoxMexSer14.TabIndex = 41
        Me.GroupBoxMexSer14.Text = "Messaggio 14"
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label111.Location = New Point(6, 18)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New Size(58, 20)
        Me.Label111.TabIndex = 0
        Me.Label111.Text = "Testo"
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Panel30.Location = New Point(70, 18)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New Size(960, 20)
        Me.Panel30.TabIndex = 1
        Me.Text_mexser_14 = New System.Windows.Forms.TextBox()
        Me.Text_mexser_14.Location = New Point(0, 0)
        Me.Text_mexser_14.Name = "Text_mexser_14"
        Me.Text_mexser_14.Size = New Size(200, 20)
        Me.Text_mexser_14.TabIndex = 0
        Me.CheckB_105 = New System.Windows.Forms.CheckBox()
        Me.CheckB_105.Location = New Point(206, 0)
        Me.CheckB_105.Name = "CheckB_105"
        Me.CheckB_105.Size = New Size(89, 20)
        Me.CheckB_105.TabIndex = 1
        Me.CheckB_105.Text = "Admin 1"
        Me.CheckB_106 = New System.Windows.Forms.CheckBox()
        Me.CheckB_106.Location = New Point(301, 0)
        Me.CheckB_106.Name = "CheckB_106"
        Me.CheckB_106.Size = New Size(89, 20)
        Me.CheckB_106.TabIndex = 2
        Me.CheckB_106.Text = "Admin 2"
        Me.CheckB_107 = New System.Windows.Forms.CheckBox()
        Me.CheckB_107.Location = New Point(396, 0)
        Me.CheckB_107.Name = "CheckB_107"
        Me.CheckB_107.Size = New Size(89, 20)
        Me.CheckB_107.TabIndex = 3
        Me.CheckB_107.Text = "Admin 3"
        Me.CheckB_108 = New System.Windows.Forms.CheckBox()
        Me.CheckB_108.Location = New Point(491, 0)
        Me.CheckB_108.Name = "CheckB_108"
        Me.CheckB_108.Size = New Size(89, 20)
        Me.CheckB_108.TabIndex = 4
        Me.CheckB_108.Text = "Admin 4"
        Me.CheckB_109 = New System.Windows.Forms.CheckBox()
        Me.CheckB_109.Location = New Point(586, 0)
        Me.CheckB_109.Name = "CheckB_109"
        Me.CheckB_109.Size = New Size(89, 20)
        Me.CheckB_109.TabIndex = 5
        Me.CheckB_109.Text = "Admin 5"
        Me.CheckB_110 = New System.Windows.Forms.CheckBox()
        Me.CheckB_110.Location = New Point(681, 0)
        Me.CheckB_110.Name = "CheckB_110"
        Me.CheckB_110.Size = New Size(89, 20)
        Me.CheckB_110.TabIndex = 6
        Me.CheckB_110.Text = "Admin 6"
        Me.CheckB_111 = New System.Windows.Forms.CheckBox()
        Me.CheckB_111.Location = New Point(776, 0)
        Me.CheckB_111.Name = "CheckB_111"
        Me.CheckB_111.Size = New Size(89, 20)
        Me.CheckB_111.TabIndex = 7
        Me.CheckB_111.Text = "Admin 7"
        Me.CheckB_112 = New System.Windows.Forms.CheckBox()
        Me.CheckB_112.Location = New Point(871, 0)
        Me.CheckB_112.Name = "CheckB_112"
        Me.CheckB_112.Size = New Size(89, 20)
        Me.CheckB_112.TabIndex = 8
        Me.CheckB_112.Text = "Admin 8"
        Me.Panel30.Controls.Add(Me.Text_mexser_14)
        Me.Panel30.Controls.Add(Me.CheckB_105)
        Me.Panel30.Controls.Add(Me.CheckB_106)
        Me.Panel30.Controls.Add(Me.CheckB_107)
        Me.Panel30.Controls.Add(Me.CheckB_108)
        Me.Panel30.Controls.Add(Me.CheckB_109)
        Me.Panel30.Controls.Add(Me.CheckB_110)
        Me.Panel30.Controls.Add(Me.CheckB_111)
        Me.Panel30.Controls.Add(Me.CheckB_112)
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17.Location = New Point(1036, 18)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New Size(24, 24)
        Me.PictureBox17.TabIndex = 2
        Me.Text_mexser14 = New System.Windows.Forms.TextBox()
        Me.Text_mexser14.Location = New Point(6, 48)
        Me.Text_mexser14.Name = "Text_mexser14"
        Me.Text_mexser14.Size = New Size(200, 20)
        Me.Text_mexser14.TabIndex = 3
        Me.CheckB105 = New System.Windows.Forms.CheckBox()
        Me.CheckB105.Location = New Point(212, 48)
        Me.CheckB105.Name = "CheckB105"
        Me.CheckB105.Size = New Size(83, 20)
        Me.CheckB105.TabIndex = 4
        Me.CheckB105.Text = "Admin 1"
        Me.CheckB106 = New System.Windows.Forms.CheckBox()
        Me.CheckB106.Location = New Point(301, 48)
        Me.CheckB106.Name = "CheckB106"
        Me.CheckB106.Size = New Size(83, 20)
        Me.CheckB106.TabIndex = 5
        Me.CheckB106.Text = "Admin 2"
        Me.CheckB107 = New System.Windows.Forms.CheckBox()
        Me.CheckB107.Location = New Point(390, 48)
        Me.CheckB107.Name = "CheckB107"
        Me.CheckB107.Size = New Size(83, 20)
        Me.CheckB107.TabIndex = 6
        Me.CheckB107.Text = "Admin 3"
        Me.CheckB108 = New System.Windows.Forms.CheckBox()
        Me.CheckB108.Location = New Point(479, 48)
        Me.CheckB108.Name = "CheckB108"
        Me.CheckB108.Size = New Size(83, 20)
        Me.CheckB108.TabIndex = 7
        Me.CheckB108.Text = "Admin 4"
        Me.CheckB109 = New System.Windows.Forms.CheckBox()
        Me.CheckB109.Location = New Point(568, 48)
        Me.CheckB109.Name = "CheckB109"
        Me.CheckB109.Size = New Size(83, 20)
        Me.CheckB109.TabIndex = 8
        Me.CheckB109.Text = "Admin 5"
        Me.CheckB110 = New System.Windows.Forms.CheckBox()
        Me.CheckB110.Location = New Point(657, 48)
        Me.CheckB110.Name = "CheckB110"
        Me.CheckB110.Size = New Size(83, 20)
        Me.CheckB110.TabIndex = 9
        Me.CheckB110.Text = "Admin 6"
        Me.CheckB111 = New System.Windows.Forms.CheckBox()
        Me.CheckB111.Location = New Point(746, 48)
        Me.CheckB111.Name = "CheckB111"
        Me.CheckB111.Size = New Size(83, 20)
        Me.CheckB111.TabIndex = 10
        Me.CheckB111.Text = "Admin 7"
        Me.CheckB112 = New System.Windows.Forms.CheckBox()
        Me.CheckB112.Location = New Point(835, 48)
        Me.CheckB112.Name = "CheckB112"
        Me.CheckB112.Size = New Size(83, 20)
        Me.CheckB112.TabIndex = 11
        Me.CheckB112.Text = "Admin 8"
        Me.GroupBoxMexSer14.Controls.Add(Me.Label111)
        Me.GroupBoxMexSer14.Controls.Add(Me.Panel30)
        Me.GroupBoxMexSer14.Controls.Add(Me.PictureBox17)
        Me.GroupBoxMexSer14.Controls.Add(Me.Text_mexser14)
        Me.GroupBoxMexSer14.Controls.Add(Me.CheckB105)
        Me.GroupBoxMexSer14.Controls.Add(Me.CheckB106)
        Me.GroupBoxMexSer14.Controls.Add(Me.CheckB107)
        Me.GroupBoxMexSer14.Controls.Add(Me.CheckB108)
        Me.GroupBoxMexSer14.Controls.Add(Me.CheckB109)
        Me.GroupBoxMexSer14.Controls.Add(Me.CheckB110)
        Me.GroupBoxMexSer14.Controls.Add(Me.CheckB111)
        Me.GroupBoxMexSer14.Controls.Add(Me.CheckB112)
        Me.GroupBoxMexSer15 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer15.Location = New Point(6, 820)
        Me.GroupBoxMexSer15.Name = "GroupBoxMexSer15"
        Me.GroupBoxMexSer15.Size = New Size(988, 44)
        Me.GroupBoxMexSer15.TabIndex = 42
        Me.GroupBoxMexSer15.Text = "Messaggio 15"
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label110.Location = New Point(6, 18)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New Size(58, 20)
        Me.Label110.TabIndex = 0
        Me.Label110.Text = "Testo"
        Me.Text_mexser15 = New System.Windows.Forms.TextBox()
        Me.Text_mexser15.Location = New Point(70, 18)
        Me.Text_mexser15.Name = "Text_mexser15"
        Me.Text_mexser15.Size = New Size(200, 20)
        Me.Text_mexser15.TabIndex = 1
        Me.CheckB113 = New System.Windows.Forms.CheckBox()
        Me.CheckB113.Location = New Point(276, 18)
        Me.CheckB113.Name = "CheckB113"
        Me.CheckB113.Size = New Size(83, 20)
        Me.CheckB113.TabIndex = 2
        Me.CheckB113.Text = "Admin 1"
        Me.CheckB114 = New System.Windows.Forms.CheckBox()
        Me.CheckB114.Location = New Point(365, 18)
        Me.CheckB114.Name = "CheckB114"
        Me.CheckB114.Size = New Size(83, 20)
        Me.CheckB114.TabIndex = 3
        Me.CheckB114.Text = "Admin 2"
        Me.CheckB115 = New System.Windows.Forms.CheckBox()
        Me.CheckB115.Location = New Point(454, 18)
        Me.CheckB115.Name = "CheckB115"
        Me.CheckB115.Size = New Size(83, 20)
        Me.CheckB115.TabIndex = 4
        Me.CheckB115.Text = "Admin 3"
        Me.CheckB116 = New System.Windows.Forms.CheckBox()
        Me.CheckB116.Location = New Point(543, 18)
        Me.CheckB116.Name = "CheckB116"
        Me.CheckB116.Size = New Size(83, 20)
        Me.CheckB116.TabIndex = 5
        Me.CheckB116.Text = "Admin 4"
        Me.CheckB117 = New System.Windows.Forms.CheckBox()
        Me.CheckB117.Location = New Point(632, 18)
        Me.CheckB117.Name = "CheckB117"
        Me.CheckB117.Size = New Size(83, 20)
        Me.CheckB117.TabIndex = 6
        Me.CheckB117.Text = "Admin 5"
        Me.CheckB118 = New System.Windows.Forms.CheckBox()
        Me.CheckB118.Location = New Point(721, 18)
        Me.CheckB118.Name = "CheckB118"
        Me.CheckB118.Size = New Size(83, 20)
        Me.CheckB118.TabIndex = 7
        Me.CheckB118.Text = "Admin 6"
        Me.CheckB119 = New System.Windows.Forms.CheckBox()
        Me.CheckB119.Location = New Point(810, 18)
        Me.CheckB119.Name = "CheckB119"
        Me.CheckB119.Size = New Size(83, 20)
        Me.CheckB119.TabIndex = 8
        Me.CheckB119.Text = "Admin 7"
        Me.CheckB120 = New System.Windows.Forms.CheckBox()
        Me.CheckB120.Location = New Point(899, 18)
        Me.CheckB120.Name = "CheckB120"
        Me.CheckB120.Size = New Size(83, 20)
        Me.CheckB120.TabIndex = 9
        Me.CheckB120.Text = "Admin 8"
        Me.GroupBoxMexSer15.Controls.Add(Me.Label110)
        Me.GroupBoxMexSer15.Controls.Add(Me.Text_mexser15)
        Me.GroupBoxMexSer15.Controls.Add(Me.CheckB113)
        Me.GroupBoxMexSer15.Controls.Add(Me.CheckB114)
        Me.GroupBoxMexSer15.Controls.Add(Me.CheckB115)
        Me.GroupBoxMexSer15.Controls.Add(Me.CheckB116)
        Me.GroupBoxMexSer15.Controls.Add(Me.CheckB117)
        Me.GroupBoxMexSer15.Controls.Add(Me.CheckB118)
        Me.GroupBoxMexSer15.Controls.Add(Me.CheckB119)
        Me.GroupBoxMexSer15.Controls.Add(Me.CheckB120)
        Me.GroupBoxMexSer16 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer16.Location = New Point(6, 870)
        Me.GroupBoxMexSer16.Name = "GroupBoxMexSer16"
        Me.GroupBoxMexSer16.Size = New Size(1048, 48)
        Me.GroupBoxMexSer16.TabIndex = 43
        Me.GroupBoxMexSer16.Text = "Messaggio 16"
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label109.Location = New Point(6, 18)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New Size(58, 20)
        Me.Label109.TabIndex = 0
        Me.Label109.Text = "Testo"
        Me.Text_mexser16 = New System.Windows.Forms.TextBox()
        Me.Text_mexser16.Location = New Point(70, 18)
        Me.Text_mexser16.Name = "Text_mexser16"
        Me.Text_mexser16.Size = New Size(200, 20)
        Me.Text_mexser16.TabIndex = 1
        Me.CheckB121 = New System.Windows.Forms.CheckBox()
        Me.CheckB121.Location = New Point(276, 18)
        Me.CheckB121.Name = "CheckB121"
        Me.CheckB121.Size = New Size(83, 20)
        Me.CheckB121.TabIndex = 2
        Me.CheckB121.Text = "Admin 1"
        Me.CheckB122 = New System.Windows.Forms.CheckBox()
        Me.CheckB122.Location = New Point(365, 18)
        Me.CheckB122.Name = "CheckB122"
        Me.CheckB122.Size = New Size(83, 20)
        Me.CheckB122.TabIndex = 3
        Me.CheckB122.Text = "Admin 2"
        Me.CheckB123 = New System.Windows.Forms.CheckBox()
        Me.CheckB123.Location = New Point(454, 18)
        Me.CheckB123.Name = "CheckB123"
        Me.CheckB123.Size = New Size(83, 20)
        Me.CheckB123.TabIndex = 4
        Me.CheckB123.Text = "Admin 3"
        Me.CheckB124 = New System.Windows.Forms.CheckBox()
        Me.CheckB124.Location = New Point(543, 18)
        Me.CheckB124.Name = "CheckB124"
        Me.CheckB124.Size = New Size(83, 20)
        Me.CheckB124.TabIndex = 5
        Me.CheckB124.Text = "Admin 4"
        Me.CheckB125 = New System.Windows.Forms.CheckBox()
        Me.CheckB125.Location = New Point(632, 18)
        Me.CheckB125.Name = "CheckB125"
        Me.CheckB125.Size = New Size(83, 20)
        Me.CheckB125.TabIndex = 6
        Me.CheckB125.Text = "Admin 5"
        Me.CheckB126 = New System.Windows.Forms.CheckBox()
        Me.CheckB126.Location = New Point(721, 18)
        Me.CheckB126.Name = "CheckB126"
        Me.CheckB126.Size = New Size(83, 20)
        Me.CheckB126.TabIndex = 7
        Me.CheckB126.Text = "Admin 6"
        Me.CheckB127 = New System.Windows.Forms.CheckBox()
        Me.CheckB127.Location = New Point(810, 18)
        Me.CheckB127.Name = "CheckB127"
        Me.CheckB127.Size = New Size(83, 20)
        Me.CheckB127.TabIndex = 8
        Me.CheckB127.Text = "Admin 7"
        Me.CheckB128 = New System.Windows.Forms.CheckBox()
        Me.CheckB128.Location = New Point(899, 18)
        Me.CheckB128.Name = "CheckB128"
        Me.CheckB128.Size = New Size(83, 20)
        Me.CheckB128.TabIndex = 9
        Me.CheckB128.Text = "Admin 8"
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.PictureBox29.Location = New Point(988, 18)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New Size(24, 24)
        Me.PictureBox29.TabIndex = 10
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.PictureBox30.Location = New Point(1018, 18)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New Size(24, 24)
        Me.PictureBox30.TabIndex = 11
        Me.GroupBoxMexSer16.Controls.Add(Me.Label109)
        Me.GroupBoxMexSer16.Controls.Add(Me.Text_mexser16)
        Me.GroupBoxMexSer16.Controls.Add(Me.CheckB121)
        Me.GroupBoxMexSer16.Controls.Add(Me.CheckB122)
        Me.GroupBoxMexSer16.Controls.Add(Me.CheckB123)
        Me.GroupBoxMexSer16.Controls.Add(Me.CheckB124)
        Me.GroupBoxMexSer16.Controls.Add(Me.CheckB125)
        Me.GroupBoxMexSer16.Controls.Add(Me.CheckB126)
        Me.GroupBoxMexSer16.Controls.Add(Me.CheckB127)
        Me.GroupBoxMexSer16.Controls.Add(Me.CheckB128)
        Me.GroupBoxMexSer16.Controls.Add(Me.PictureBox29)
        Me.GroupBoxMexSer16.Controls.Add(Me.PictureBox30)
        Me.GroupBoxMexSer17 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer17.Location = New Point(6, 924)
        Me.GroupBoxMexSer17.Name = "GroupBoxMexSer17"
        Me.GroupBoxMexSer17.Size = New Size(988, 44)
        Me.GroupBoxMexSer17.TabIndex = 44
        Me.GroupBoxMexSer17.Text = "Messaggio 17"
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label108.Location = New Point(6, 18)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New Size(58, 20)
        Me.Label108.TabIndex = 0
        Me.Label108.Text = "Testo"
        Me.Text_mexser17 = New System.Windows.Forms.TextBox()
        Me.Text_mexser17.Location = New Point(70, 18)
        Me.Text_mexser17.Name = "Text_mexser17"
        Me.Text_mexser17.Size = New Size(200, 20)
        Me.Text_mexser17.TabIndex = 1
        Me.CheckB129 = New System.Windows.Forms.CheckBox()
        Me.CheckB129.Location = New Point(276, 18)
        Me.CheckB129.Name = "CheckB129"
        Me.CheckB129.Size = New Size(83, 20)
        Me.CheckB129.TabIndex = 2
        Me.CheckB129.Text = "Admin 1"
        Me.CheckB130 = New System.Windows.Forms.CheckBox()
        Me.CheckB130.Location = New Point(365, 18)
        Me.CheckB130.Name = "CheckB130"
        Me.CheckB130.Size = New Size(83, 20)
        Me.CheckB130.TabIndex = 3
        Me.CheckB130.Text = "Admin 2"
        Me.CheckB131 = New System.Windows.Forms.CheckBox()
        Me.CheckB131.Location = New Point(454, 18)
        Me.CheckB131.Name = "CheckB131"
        Me.CheckB131.Size = New Size(83, 20)
        Me.CheckB131.TabIndex = 4
        Me.CheckB131.Text = "Admin 3"
        Me.CheckB132 = New System.Windows.Forms.CheckBox()
        Me.CheckB132.Location = New Point(543, 18)
        Me.CheckB132.Name = "CheckB132"
        Me.CheckB132.Size = New Size(83, 20)
        Me.CheckB132.TabIndex = 5
        Me.CheckB132.Text = "Admin 4"
        Me.CheckB133 = New System.Windows.Forms.CheckBox()
        Me.CheckB133.Location = New Point(632, 18)
        Me.CheckB133.Name = "CheckB133"
        Me.CheckB133.Size = New Size(83, 20)
        Me.CheckB133.TabIndex = 6
        Me.CheckB133.Text = "Admin 5"
        Me.CheckB134 = New System.Windows.Forms.CheckBox()
        Me.CheckB134.Location = New Point(721, 18)
        Me.CheckB134.Name = "CheckB134"
        Me.CheckB134.Size = New Size(83, 20)
        Me.CheckB134.TabIndex = 7
        Me.CheckB134.Text = "Admin 6"
        Me.CheckB135 = New System.Windows.Forms.CheckBox()
        Me.CheckB135.Location = New Point(810, 18)
        Me.CheckB135.Name = "CheckB135"
        Me.CheckB135.Size = New Size(83, 20)
        Me.CheckB135.TabIndex = 8
        Me.CheckB135.Text = "Admin 7"
        Me.CheckB136 = New System.Windows.Forms.CheckBox()
        Me.CheckB136.Location = New Point(899, 18)
        Me.CheckB136.Name = "CheckB136"
        Me.CheckB136.Size = New Size(83, 20)
        Me.CheckB136.TabIndex = 9
        Me.CheckB136.Text = "Admin 8"
        Me.GroupBoxMexSer17.Controls.Add(Me.Label108)
        Me.GroupBoxMexSer17.Controls.Add(Me.Text_mexser17)
        Me.GroupBoxMexSer17.Controls.Add(Me.CheckB129)
        Me.GroupBoxMexSer17.Controls.Add(Me.CheckB130)
        Me.GroupBoxMexSer17.Controls.Add(Me.CheckB131)
        Me.GroupBoxMexSer17.Controls.Add(Me.CheckB132)
        Me.GroupBoxMexSer17.Controls.Add(Me.CheckB133)
        Me.GroupBoxMexSer17.Controls.Add(Me.CheckB134)
        Me.GroupBoxMexSer17.Controls.Add(Me.CheckB135)
        Me.GroupBoxMexSer17.Controls.Add(Me.CheckB136)
        Me.GroupBoxMexSer18 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer18.Location = New Point(6, 974)
        Me.GroupBoxMexSer18.Name = "GroupBoxMexSer18"
        Me.GroupBoxMexSer18.Size = New Size(1048, 48)
        Me.GroupBoxMexSer18.TabIndex = 45
        Me.GroupBoxMexSer18.Text = "Messaggio 18"
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label107.Location = New Point(6, 18)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New Size(58, 20)
        Me.Label107.TabIndex = 0
        Me.Label107.Text = "Testo"
        Me.Text_mexser18 = New System.Windows.Forms.TextBox()
        Me.Text_mexser18.Location = New Point(70, 18)
        Me.Text_mexser18.Name = "Text_mexser18"
        Me.Text_mexser18.Size = New Size(200, 20)
        Me.Text_mexser18.TabIndex = 1
        Me.CheckB137 = New System.Windows.Forms.CheckBox()
        Me.CheckB137.Location = New Point(276, 18)
        Me.CheckB137.Name = "CheckB137"
        Me.CheckB137.Size = New Size(83, 20)
        Me.CheckB137.TabIndex = 2
        Me.CheckB137.Text = "Admin 1"
        Me.CheckB138 = New System.Windows.Forms.CheckBox()
        Me.CheckB138.Location = New Point(365, 18)
        Me.CheckB138.Name = "CheckB138"
        Me.CheckB138.Size = New Size(83, 20)
        Me.CheckB138.TabIndex = 3
        Me.CheckB138.Text = "Admin 2"
        Me.CheckB139 = New System.Windows.Forms.CheckBox()
        Me.CheckB139.Location = New Point(454, 18)
        Me.CheckB139.Name = "CheckB139"
        Me.CheckB139.Size = New Size(83, 20)
        Me.CheckB139.TabIndex = 4
        Me.CheckB139.Text = "Admin 3"
        Me.CheckB140 = New System.Windows.Forms.CheckBox()
        Me.CheckB140.Location = New Point(543, 18)
        Me.CheckB140.Name = "CheckB140"
        Me.CheckB140.Size = New Size(83, 20)
        Me.CheckB140.TabIndex = 5
        Me.CheckB140.Text = "Admin 4"
        Me.CheckB141 = New System.Windows.Forms.CheckBox()
        Me.CheckB141.Location = New Point(632, 18)
        Me.CheckB141.Name = "CheckB141"
        Me.CheckB141.Size = New Size(83, 20)
        Me.CheckB141.TabIndex = 6
        Me.CheckB141.Text = "Admin 5"
        Me.CheckB142 = New System.Windows.Forms.CheckBox()
        Me.CheckB142.Location = New Point(721, 18)
        Me.CheckB142.Name = "CheckB142"
        Me.CheckB142.Size = New Size(83, 20)
        Me.CheckB142.TabIndex = 7
        Me.CheckB142.Text = "Admin 6"
        Me.CheckB143 = New System.Windows.Forms.CheckBox()
        Me.CheckB143.Location = New Point(810, 18)
        Me.CheckB143.Name = "CheckB143"
        Me.CheckB143.Size = New Size(83, 20)
        Me.CheckB143.TabIndex = 8
        Me.CheckB143.Text = "Admin 7"
        Me.CheckB144 = New System.Windows.Forms.CheckBox()
        Me.CheckB144.Location = New Point(899, 18)
        Me.CheckB144.Name = "CheckB144"
        Me.CheckB144.Size = New Size(83, 20)
        Me.CheckB144.TabIndex = 9
        Me.CheckB144.Text = "Admin 8"
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27.Location = New Point(988, 18)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New Size(24, 24)
        Me.PictureBox27.TabIndex = 10
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.PictureBox28.Location = New Point(1018, 18)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New Size(24, 24)
        Me.PictureBox28.TabIndex = 11
        Me.GroupBoxMexSer18.Controls.Add(Me.Label107)
        Me.GroupBoxMexSer18.Controls.Add(Me.Text_mexser18)
        Me.GroupBoxMexSer18.Controls.Add(Me.CheckB137)
        Me.GroupBoxMexSer18.Controls.Add(Me.CheckB138)
        Me.GroupBoxMexSer18.Controls.Add(Me.CheckB139)
        Me.GroupBoxMexSer18.Controls.Add(Me.CheckB140)
        Me.GroupBoxMexSer18.Controls.Add(Me.CheckB141)
        Me.GroupBoxMexSer18.Controls.Add(Me.CheckB142)
        Me.GroupBoxMexSer18.Controls.Add(Me.CheckB143)
        Me.GroupBoxMexSer18.Controls.Add(Me.CheckB144)
        Me.GroupBoxMexSer18.Controls.Add(Me.PictureBox27)
        Me.GroupBoxMexSer18.Controls.Add(Me.PictureBox28)
        Me.GroupBoxMexSer19 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer19.Location = New Point(6, 1028)
        Me.GroupBoxMexSer19.Name = "GroupBoxMexSer19"
        Me.GroupBoxMexSer19.Size = New Size(988, 44)
        Me.GroupBoxMexSer19.TabIndex = 46
        Me.GroupBoxMexSer19.Text = "Messaggio 19"
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label106.Location = New Point(6, 18)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New Size(58, 20)
        Me.Label106.TabIndex = 0
        Me.Label106.Text = "Testo"
        Me.Text_mexser19 = New System.Windows.Forms.TextBox()
        Me.Text_mexser19.Location = New Point(70, 18)
        Me.Text_mexser19.Name = "Text_mexser19"
        Me.Text_mexser19.Size = New Size(200, 20)
        Me.Text_mexser19.TabIndex = 1
        Me.CheckB145 = New System.Windows.Forms.CheckBox()
        Me.CheckB145.Location = New Point(276, 18)
        Me.CheckB145.Name = "CheckB145"
        Me.CheckB145.Size = New Size(83, 20)
        Me.CheckB145.TabIndex = 2
        Me.CheckB145.Text = "Admin 1"
        Me.CheckB146 = New System.Windows.Forms.CheckBox()
        Me.CheckB146.Location = New Point(365, 18)
        Me.CheckB146.Name = "CheckB146"
        Me.CheckB146.Size = New Size(83, 20)
        Me.CheckB146.TabIndex = 3
        Me.CheckB146.Text = "Admin 2"
        Me.CheckB147 = New System.Windows.Forms.CheckBox()
        Me.CheckB147.Location = New Point(454, 18)
        Me.CheckB147.Name = "CheckB147"
        Me.CheckB147.Size = New Size(83, 20)
        Me.CheckB147.TabIndex = 4
        Me.CheckB147.Text = "Admin 3"
        Me.CheckB148 = New System.Windows.Forms.CheckBox()
        Me.CheckB148.Location = New Point(543, 18)
        Me.CheckB148.Name = "CheckB148"
        Me.CheckB148.Size = New Size(83, 20)
        Me.CheckB148.TabIndex = 5
        Me.CheckB148.Text = "Admin 4"
        Me.CheckB149 = New System.Windows.Forms.CheckBox()
        Me.CheckB149.Location = New Point(632, 18)
        Me.CheckB149.Name = "CheckB149"
        Me.CheckB149.Size = New Size(83, 20)
        Me.CheckB149.TabIndex = 6
        Me.CheckB149.Text = "Admin 5"
        Me.CheckB150 = New System.Windows.Forms.CheckBox()
        Me.CheckB150.Location = New Point(721, 18)
        Me.CheckB150.Name = "CheckB150"
        Me.CheckB150.Size = New Size(83, 20)
        Me.CheckB150.TabIndex = 7
        Me.CheckB150.Text = "Admin 6"
        Me.CheckB151 = New System.Windows.Forms.CheckBox()
        Me.CheckB151.Location = New Point(810, 18)
        Me.CheckB151.Name = "CheckB151"
        Me.CheckB151.Size = New Size(83, 20)
        Me.CheckB151.TabIndex = 8
        Me.CheckB151.Text = "Admin 7"
        Me.CheckB152 = New System.Windows.Forms.CheckBox()
        Me.CheckB152.Location = New Point(899, 18)
        Me.CheckB152.Name = "CheckB152"
        Me.CheckB152.Size = New Size(83, 20)
        Me.CheckB152.TabIndex = 9
        Me.CheckB152.Text = "Admin 8"
        Me.GroupBoxMexSer19.Controls.Add(Me.Label106)
        Me.GroupBoxMexSer19.Controls.Add(Me.Text_mexser19)
        Me.GroupBoxMexSer19.Controls.Add(Me.CheckB145)
        Me.GroupBoxMexSer19.Controls.Add(Me.CheckB146)
        Me.GroupBoxMexSer19.Controls.Add(Me.CheckB147)
        Me.GroupBoxMexSer19.Controls.Add(Me.CheckB148)
        Me.GroupBoxMexSer19.Controls.Add(Me.CheckB149)
        Me.GroupBoxMexSer19.Controls.Add(Me.CheckB150)
        Me.GroupBoxMexSer19.Controls.Add(Me.CheckB151)
        Me.GroupBoxMexSer19.Controls.Add(Me.CheckB152)
        Me.GroupBoxMexSer20 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxMexSer20.Location = New Point(6, 1078)
        Me.GroupBoxMexSer20.Name = "GroupBoxMexSer20"
        Me.GroupBoxMexSer20.Size = New Size(1048, 48)
        Me.GroupBoxMexSer20.TabIndex = 47
        Me.GroupBoxMexSer20.Text = "Messaggio 20"
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label105.Location = New Point(6, 18)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New Size(58, 20)
        Me.Label105.TabIndex = 0
        Me.Label105.Text = "Testo"
        Me.Text_mexser20 = New System.Windows.Forms.TextBox()
        Me.Text_mexser20.Location = New Point(70, 18)
        Me.Text_mexser20.Name = "Text_mexser20"
        Me.Text_mexser20.Size = New Size(200, 20)
        Me.Text_mexser20.TabIndex = 1
        Me.CheckB153 = New System.Windows.Forms.CheckBox()
        Me.CheckB153.Location = New Point(276, 18)
        Me.CheckB153.Name = "CheckB153"
        Me.CheckB153.Size = New Size(83, 20)
        Me.CheckB153.TabIndex = 2
        Me.CheckB153.Text = "Admin 1"
        Me.CheckB154 = New System.Windows.Forms.CheckBox()
        Me.CheckB154.Location = New Point(365, 18)
        Me.CheckB154.Name = "CheckB154"
        Me.CheckB154.Size = New Size(83, 20)
        Me.CheckB154.TabIndex = 3
        Me.CheckB154.Text = "Admin 2"
        Me.CheckB155 = New System.Windows.Forms.CheckBox()
        Me.CheckB155.Location = New Point(454, 18)
        Me.CheckB155.Name = "CheckB155"
        Me.CheckB155.Size = New Size(83, 20)
        Me.CheckB155.TabIndex = 4
        Me.CheckB155.Text = "Admin 3"
        Me.CheckB156 = New System.Windows.Forms.CheckBox()
        Me.CheckB156.Location = New Point(543, 18)
        Me.CheckB156.Name = "CheckB156"
        Me.CheckB156.Size = New Size(83, 20)
        Me.CheckB156.TabIndex = 5
        Me.CheckB156.Text = "Admin 4"
        Me.CheckB157 = New System.Windows.Forms.CheckBox()
        Me.CheckB157.Location = New Point(632, 18)
        Me.CheckB157.Name = "CheckB157"
        Me.CheckB157.Size = New Size(83, 20)
        Me.CheckB157.TabIndex = 6
        Me.CheckB157.Text = "Admin 5"
        Me.CheckB158 = New System.Windows.Forms.CheckBox()
        Me.CheckB158.Location = New Point(721, 18)
        Me.CheckB158.Name = "CheckB158"
        Me.CheckB158.Size = New Size(83, 20)
        Me.CheckB158.TabIndex = 7
        Me.CheckB158.Text = "Admin 6"
        Me.CheckB159 = New System.Windows.Forms.CheckBox()
        Me.CheckB159.Location = New Point(810, 18)
        Me.CheckB159.Name = "CheckB159"
        Me.CheckB159.Size = New Size(83, 20)
        Me.CheckB159.TabIndex = 8
        Me.CheckB159.Text = "Admin 7"
        Me.CheckB160 = New System.Windows.Forms.CheckBox()
        Me.CheckB160.Location = New Point(899, 18)
        Me.CheckB160.Name = "CheckB160"
        Me.CheckB160.Size = New Size(83, 20)
        Me.CheckB160.TabIndex = 9
        Me.CheckB160.Text = "Admin 8"
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25.Location = New Point(988, 18)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New Size(24, 24)
        Me.PictureBox25.TabIndex = 10
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26.Location = New Point(1018, 18)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New Size(24, 24)
        Me.PictureBox26.TabIndex = 11
        Me.GroupBoxMexSer20.Controls.Add(Me.Label105)
        Me.GroupBoxMexSer20.Controls.Add(Me.Text_mexser20)
        Me.GroupBoxMexSer20.Controls.Add(Me.CheckB153)
        Me.GroupBoxMexSer20.Controls.Add(Me.CheckB154)
        Me.GroupBoxMexSer20.Controls.Add(Me.CheckB155)
        Me.GroupBoxMexSer20.Controls.Add(Me.CheckB156)
        Me.GroupBoxMexSer20.Controls.Add(Me.CheckB157)
        Me.GroupBoxMexSer20.Controls.Add(Me.CheckB158)
        Me.GroupBoxMexSer20.Controls.Add(Me.CheckB159)
        Me.GroupBoxMexSer20.Controls.Add(Me.CheckB160)
        Me.GroupBoxMexSer20.Controls.Add(Me.PictureBox25)
        Me.GroupBoxMexSer20.Controls.Add(Me.PictureBox26)
        Me.TabPage12.Controls.Add(Me.Label225)
        Me.TabPage12.Controls.Add(Me.Label226)
        Me.TabPage12.Controls.Add(Me.Label227)
        Me.TabPage12.Controls.Add(Me.Label228)
        Me.TabPage12.Controls.Add(Me.Label245)
        Me.TabPage12.Controls.Add(Me.Label246)
        Me.TabPage12.Controls.Add(Me.Label247)
        Me.TabPage12.Controls.Add(Me.Label248)
        Me.TabPage12.Controls.Add(Me.Label249)
        Me.TabPage12.Controls.Add(Me.Label250)
        Me.TabPage12.Controls.Add(Me.Label251)
        Me.TabPage12.Controls.Add(Me.Label252)
        Me.TabPage12.Controls.Add(Me.Label277)
        Me.TabPage12.Controls.Add(Me.Label278)
        Me.TabPage12.Controls.Add(Me.Label279)
        Me.TabPage12.Controls.Add(Me.Label280)
        Me.TabPage12.Controls.Add(Me.Label281)
        Me.TabPage12.Controls.Add(Me.Label282)
        Me.TabPage12.Controls.Add(Me.Label283)
        Me.TabPage12.Controls.Add(Me.Label284)
        Me.TabPage12.Controls.Add(Me.Label253)
        Me.TabPage12.Controls.Add(Me.Label254)
        Me.TabPage12.Controls.Add(Me.Label255)
        Me.TabPage12.Controls.Add(Me.Label256)
        Me.TabPage12.Controls.Add(Me.Label257)
        Me.TabPage12.Controls.Add(Me.Label258)
        Me.TabPage12.Controls.Add(Me.Label259)
        Me.TabPage12.Controls.Add(Me.Label260)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer1)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer2)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer3)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer4)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer5)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer6)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer7)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer8)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer9)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer10)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer11)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer12)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer13)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer14)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer15)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer16)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer17)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer18)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer19)
        Me.TabPage12.Controls.Add(Me.GroupBoxMexSer20)
        Me.TabControl_OUT.Controls.Add(Me.TabPage10)
        Me.TabControl_OUT.Controls.Add(Me.TabPage13)
        Me.TabControl_OUT.Controls.Add(Me.TabPage12)
        Me.TabPage4.Controls.Add(Me.TabControl_OUT)
    End Sub

End Class
