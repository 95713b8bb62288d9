Partial Class Form_Gsm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Ingressi"
        Me.TabPage1.AutoScroll = True
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabControl1.Location = New Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New Size(1079, 303)
        Me.TabControl1.TabIndex = 0
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Ingresso 1"
        Me.TabPage7.AutoScroll = True
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.Location = New Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New Size(386, 180)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Ingresso 1"
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Location = New Point(6, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New Size(52, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Nome"
        Me.TextBox_Et_1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Et_1.Location = New Point(64, 18)
        Me.TextBox_Et_1.Name = "TextBox_Et_1"
        Me.TextBox_Et_1.Size = New Size(120, 20)
        Me.TextBox_Et_1.TabIndex = 1
        Me.Set1 = New System.Windows.Forms.Label()
        Me.Set1.Location = New Point(190, 18)
        Me.Set1.Name = "Set1"
        Me.Set1.Size = New Size(90, 20)
        Me.Set1.TabIndex = 2
        Me.Set1.Text = "Settori"
        Me.SetPar_1 = New System.Windows.Forms.Label()
        Me.SetPar_1.Location = New Point(6, 44)
        Me.SetPar_1.Name = "SetPar_1"
        Me.SetPar_1.Size = New Size(90, 20)
        Me.SetPar_1.TabIndex = 3
        Me.SetPar_1.Text = "SetPar_1"
        Me.Preall_1 = New System.Windows.Forms.ComboBox()
        Me.Preall_1.Location = New Point(102, 44)
        Me.Preall_1.Name = "Preall_1"
        Me.Preall_1.Size = New Size(120, 21)
        Me.Preall_1.TabIndex = 4
        Me.Commutato_1 = New System.Windows.Forms.CheckBox()
        Me.Commutato_1.Location = New Point(6, 71)
        Me.Commutato_1.Name = "Commutato_1"
        Me.Commutato_1.Size = New Size(96, 20)
        Me.Commutato_1.TabIndex = 5
        Me.Commutato_1.Text = "Commutato"
        Me.Bilanciato_1 = New System.Windows.Forms.CheckBox()
        Me.Bilanciato_1.Location = New Point(108, 71)
        Me.Bilanciato_1.Name = "Bilanciato_1"
        Me.Bilanciato_1.Size = New Size(102, 20)
        Me.Bilanciato_1.TabIndex = 6
        Me.Bilanciato_1.Text = "Bilanciato"
        Me.Analogico_1 = New System.Windows.Forms.CheckBox()
        Me.Analogico_1.Location = New Point(216, 71)
        Me.Analogico_1.Name = "Analogico_1"
        Me.Analogico_1.Size = New Size(96, 20)
        Me.Analogico_1.TabIndex = 7
        Me.Analogico_1.Text = "Analogico"
        Me.Settore1_1 = New System.Windows.Forms.CheckBox()
        Me.Settore1_1.Location = New Point(6, 97)
        Me.Settore1_1.Name = "Settore1_1"
        Me.Settore1_1.Size = New Size(89, 20)
        Me.Settore1_1.TabIndex = 8
        Me.Settore1_1.Text = "Settore1_1"
        Me.Settore1_2 = New System.Windows.Forms.CheckBox()
        Me.Settore1_2.Location = New Point(101, 97)
        Me.Settore1_2.Name = "Settore1_2"
        Me.Settore1_2.Size = New Size(89, 20)
        Me.Settore1_2.TabIndex = 9
        Me.Settore1_2.Text = "Settore1_2"
        Me.Settore1_3 = New System.Windows.Forms.CheckBox()
        Me.Settore1_3.Location = New Point(196, 97)
        Me.Settore1_3.Name = "Settore1_3"
        Me.Settore1_3.Size = New Size(89, 20)
        Me.Settore1_3.TabIndex = 10
        Me.Settore1_3.Text = "Settore1_3"
        Me.Settore1_4 = New System.Windows.Forms.CheckBox()
        Me.Settore1_4.Location = New Point(291, 97)
        Me.Settore1_4.Name = "Settore1_4"
        Me.Settore1_4.Size = New Size(89, 20)
        Me.Settore1_4.TabIndex = 11
        Me.Settore1_4.Text = "Settore1_4"
        Me.Sms_1 = New System.Windows.Forms.CheckBox()
        Me.Sms_1.Location = New Point(6, 123)
        Me.Sms_1.Name = "Sms_1"
        Me.Sms_1.Size = New Size(60, 20)
        Me.Sms_1.TabIndex = 12
        Me.Sms_1.Text = "Sms"
        Me.Fonia_1 = New System.Windows.Forms.CheckBox()
        Me.Fonia_1.Location = New Point(72, 123)
        Me.Fonia_1.Name = "Fonia_1"
        Me.Fonia_1.Size = New Size(70, 20)
        Me.Fonia_1.TabIndex = 13
        Me.Fonia_1.Text = "Fonia"
        Me.Uscita1_1 = New System.Windows.Forms.CheckBox()
        Me.Uscita1_1.Location = New Point(148, 123)
        Me.Uscita1_1.Name = "Uscita1_1"
        Me.Uscita1_1.Size = New Size(83, 20)
        Me.Uscita1_1.TabIndex = 14
        Me.Uscita1_1.Text = "Uscita1_1"
        Me.Uscita2_1 = New System.Windows.Forms.CheckBox()
        Me.Uscita2_1.Location = New Point(237, 123)
        Me.Uscita2_1.Name = "Uscita2_1"
        Me.Uscita2_1.Size = New Size(83, 20)
        Me.Uscita2_1.TabIndex = 15
        Me.Uscita2_1.Text = "Uscita2_1"
        Me.BAbil_MEXON_1 = New System.Windows.Forms.Button()
        Me.BAbil_MEXON_1.Location = New Point(6, 149)
        Me.BAbil_MEXON_1.Name = "BAbil_MEXON_1"
        Me.BAbil_MEXON_1.Size = New Size(99, 25)
        Me.BAbil_MEXON_1.TabIndex = 16
        Me.BAbil_MEXON_1.Text = "BAbil_MEXON_1"
        Me.BAbil_MEXOFF_1 = New System.Windows.Forms.Button()
        Me.BAbil_MEXOFF_1.Location = New Point(111, 149)
        Me.BAbil_MEXOFF_1.Name = "BAbil_MEXOFF_1"
        Me.BAbil_MEXOFF_1.Size = New Size(105, 25)
        Me.BAbil_MEXOFF_1.TabIndex = 17
        Me.BAbil_MEXOFF_1.Text = "BAbil_MEXOFF_1"
        Me.BAbil_MEX_ESCL_1 = New System.Windows.Forms.Button()
        Me.BAbil_MEX_ESCL_1.Location = New Point(222, 149)
        Me.BAbil_MEX_ESCL_1.Name = "BAbil_MEX_ESCL_1"
        Me.BAbil_MEX_ESCL_1.Size = New Size(118, 25)
        Me.BAbil_MEX_ESCL_1.TabIndex = 18
        Me.BAbil_MEX_ESCL_1.Text = "BAbil_MEX_ESCL_1"
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TextBox_Et_1)
        Me.GroupBox1.Controls.Add(Me.Set1)
        Me.GroupBox1.Controls.Add(Me.SetPar_1)
        Me.GroupBox1.Controls.Add(Me.Preall_1)
        Me.GroupBox1.Controls.Add(Me.Commutato_1)
        Me.GroupBox1.Controls.Add(Me.Bilanciato_1)
        Me.GroupBox1.Controls.Add(Me.Analogico_1)
        Me.GroupBox1.Controls.Add(Me.Settore1_1)
        Me.GroupBox1.Controls.Add(Me.Settore1_2)
        Me.GroupBox1.Controls.Add(Me.Settore1_3)
        Me.GroupBox1.Controls.Add(Me.Settore1_4)
        Me.GroupBox1.Controls.Add(Me.Sms_1)
        Me.GroupBox1.Controls.Add(Me.Fonia_1)
        Me.GroupBox1.Controls.Add(Me.Uscita1_1)
        Me.GroupBox1.Controls.Add(Me.Uscita2_1)
        Me.GroupBox1.Controls.Add(Me.BAbil_MEXON_1)
        Me.GroupBox1.Controls.Add(Me.BAbil_MEXOFF_1)
        Me.GroupBox1.Controls.Add(Me.BAbil_MEX_ESCL_1)
        Me.GroupBox_RUB_1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_RUB_1.Location = New Point(398, 6)
        Me.GroupBox_RUB_1.Name = "GroupBox_RUB_1"
        Me.GroupBox_RUB_1.Size = New Size(326, 265)
        Me.GroupBox_RUB_1.TabIndex = 1
        Me.GroupBox_RUB_1.Text = "Rubrica ingresso 1"
        Me.ButtonTEL_1 = New System.Windows.Forms.Button()
        Me.ButtonTEL_1.Location = New Point(6, 18)
        Me.ButtonTEL_1.Name = "ButtonTEL_1"
        Me.ButtonTEL_1.Size = New Size(86, 25)
        Me.ButtonTEL_1.TabIndex = 0
        Me.ButtonTEL_1.Text = "Chiamate"
        Me.ButtonSMS_1 = New System.Windows.Forms.Button()
        Me.ButtonSMS_1.Location = New Point(98, 18)
        Me.ButtonSMS_1.Name = "ButtonSMS_1"
        Me.ButtonSMS_1.Size = New Size(86, 25)
        Me.ButtonSMS_1.TabIndex = 1
        Me.ButtonSMS_1.Text = "Sms"
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label173.Location = New Point(6, 49)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New Size(58, 20)
        Me.Label173.TabIndex = 2
        Me.Label173.Text = "Dest. 1"
        Me.Telefono1IN_1 = New MTGCComboBox()
        Me.Telefono1IN_1.ColumnNum = 3
        Me.Telefono1IN_1.ColumnWidth = "100; 110; 40"
        Me.Telefono1IN_1.Location = New Point(70, 49)
        Me.Telefono1IN_1.Name = "Telefono1IN_1"
        Me.Telefono1IN_1.Size = New Size(250, 21)
        Me.Telefono1IN_1.TabIndex = 3
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label174.Location = New Point(6, 76)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New Size(58, 20)
        Me.Label174.TabIndex = 4
        Me.Label174.Text = "Dest. 2"
        Me.Telefono2IN_1 = New MTGCComboBox()
        Me.Telefono2IN_1.ColumnNum = 3
        Me.Telefono2IN_1.ColumnWidth = "100; 110; 40"
        Me.Telefono2IN_1.Location = New Point(70, 76)
        Me.Telefono2IN_1.Name = "Telefono2IN_1"
        Me.Telefono2IN_1.Size = New Size(250, 21)
        Me.Telefono2IN_1.TabIndex = 5
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label175.Location = New Point(6, 103)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New Size(58, 20)
        Me.Label175.TabIndex = 6
        Me.Label175.Text = "Dest. 3"
        Me.Telefono3IN_1 = New MTGCComboBox()
        Me.Telefono3IN_1.ColumnNum = 3
        Me.Telefono3IN_1.ColumnWidth = "100; 110; 40"
        Me.Telefono3IN_1.Location = New Point(70, 103)
        Me.Telefono3IN_1.Name = "Telefono3IN_1"
        Me.Telefono3IN_1.Size = New Size(250, 21)
        Me.Telefono3IN_1.TabIndex = 7
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label176.Location = New Point(6, 130)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New Size(58, 20)
        Me.Label176.TabIndex = 8
        Me.Label176.Text = "Dest. 4"
        Me.Telefono4IN_1 = New MTGCComboBox()
        Me.Telefono4IN_1.ColumnNum = 3
        Me.Telefono4IN_1.ColumnWidth = "100; 110; 40"
        Me.Telefono4IN_1.Location = New Point(70, 130)
        Me.Telefono4IN_1.Name = "Telefono4IN_1"
        Me.Telefono4IN_1.Size = New Size(250, 21)
        Me.Telefono4IN_1.TabIndex = 9
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label177.Location = New Point(6, 157)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New Size(58, 20)
        Me.Label177.TabIndex = 10
        Me.Label177.Text = "Dest. 5"
        Me.Telefono5IN_1 = New MTGCComboBox()
        Me.Telefono5IN_1.ColumnNum = 3
        Me.Telefono5IN_1.ColumnWidth = "100; 110; 40"
        Me.Telefono5IN_1.Location = New Point(70, 157)
        Me.Telefono5IN_1.Name = "Telefono5IN_1"
        Me.Telefono5IN_1.Size = New Size(250, 21)
        Me.Telefono5IN_1.TabIndex = 11
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label178.Location = New Point(6, 184)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New Size(58, 20)
        Me.Label178.TabIndex = 12
        Me.Label178.Text = "Dest. 6"
        Me.Telefono6IN_1 = New MTGCComboBox()
        Me.Telefono6IN_1.ColumnNum = 3
        Me.Telefono6IN_1.ColumnWidth = "100; 110; 40"
        Me.Telefono6IN_1.Location = New Point(70, 184)
        Me.Telefono6IN_1.Name = "Telefono6IN_1"
        Me.Telefono6IN_1.Size = New Size(250, 21)
        Me.Telefono6IN_1.TabIndex = 13
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label179.Location = New Point(6, 211)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New Size(58, 20)
        Me.Label179.TabIndex = 14
        Me.Label179.Text = "Dest. 7"
        Me.Telefono7IN_1 = New MTGCComboBox()
        Me.Telefono7IN_1.ColumnNum = 3
        Me.Telefono7IN_1.ColumnWidth = "100; 110; 40"
        Me.Telefono7IN_1.Location = New Point(70, 211)
        Me.Telefono7IN_1.Name = "Telefono7IN_1"
        Me.Telefono7IN_1.Size = New Size(250, 21)
        Me.Telefono7IN_1.TabIndex = 15
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label180.Location = New Point(6, 238)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New Size(58, 20)
        Me.Label180.TabIndex = 16
        Me.Label180.Text = "Dest. 8"
        Me.Telefono8IN_1 = New MTGCComboBox()
        Me.Telefono8IN_1.ColumnNum = 3
        Me.Telefono8IN_1.ColumnWidth = "100; 110; 40"
        Me.Telefono8IN_1.Location = New Point(70, 238)
        Me.Telefono8IN_1.Name = "Telefono8IN_1"
        Me.Telefono8IN_1.Size = New Size(250, 21)
        Me.Telefono8IN_1.TabIndex = 17
        Me.GroupBox_RUB_1.Controls.Add(Me.ButtonTEL_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.ButtonSMS_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.Label173)
        Me.GroupBox_RUB_1.Controls.Add(Me.Telefono1IN_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.Label174)
        Me.GroupBox_RUB_1.Controls.Add(Me.Telefono2IN_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.Label175)
        Me.GroupBox_RUB_1.Controls.Add(Me.Telefono3IN_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.Label176)
        Me.GroupBox_RUB_1.Controls.Add(Me.Telefono4IN_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.Label177)
        Me.GroupBox_RUB_1.Controls.Add(Me.Telefono5IN_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.Label178)
        Me.GroupBox_RUB_1.Controls.Add(Me.Telefono6IN_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.Label179)
        Me.GroupBox_RUB_1.Controls.Add(Me.Telefono7IN_1)
        Me.GroupBox_RUB_1.Controls.Add(Me.Label180)
        Me.GroupBox_RUB_1.Controls.Add(Me.Telefono8IN_1)
        Me.GroupBox1_mex = New System.Windows.Forms.GroupBox()
        Me.GroupBox1_mex.Location = New Point(730, 6)
        Me.GroupBox1_mex.Name = "GroupBox1_mex"
        Me.GroupBox1_mex.Size = New Size(335, 137)
        Me.GroupBox1_mex.TabIndex = 2
        Me.GroupBox1_mex.Text = "Messaggi ingresso 1"
        Me.SmsText1_1 = New System.Windows.Forms.TextBox()
        Me.SmsText1_1.Location = New Point(6, 18)
        Me.SmsText1_1.Name = "SmsText1_1"
        Me.SmsText1_1.Size = New Size(120, 20)
        Me.SmsText1_1.TabIndex = 0
        Me.SmsText1_2 = New System.Windows.Forms.TextBox()
        Me.SmsText1_2.Location = New Point(132, 18)
        Me.SmsText1_2.Name = "SmsText1_2"
        Me.SmsText1_2.Size = New Size(120, 20)
        Me.SmsText1_2.TabIndex = 1
        Me.FoniaText1_1 = New System.Windows.Forms.TextBox()
        Me.FoniaText1_1.Location = New Point(6, 44)
        Me.FoniaText1_1.Name = "FoniaText1_1"
        Me.FoniaText1_1.Size = New Size(120, 20)
        Me.FoniaText1_1.TabIndex = 2
        Me.Sel_mex_1_1 = New System.Windows.Forms.Button()
        Me.Sel_mex_1_1.Location = New Point(132, 44)
        Me.Sel_mex_1_1.Name = "Sel_mex_1_1"
        Me.Sel_mex_1_1.Size = New Size(86, 25)
        Me.Sel_mex_1_1.TabIndex = 3
        Me.Sel_mex_1_1.Text = "Scegli file"
        Me.Button_play1_1 = New System.Windows.Forms.Button()
        Me.Button_play1_1.Location = New Point(224, 44)
        Me.Button_play1_1.Name = "Button_play1_1"
        Me.Button_play1_1.Size = New Size(105, 25)
        Me.Button_play1_1.TabIndex = 4
        Me.Button_play1_1.Text = "Invia/Preleva"
        Me.FoniaText1_2 = New System.Windows.Forms.TextBox()
        Me.FoniaText1_2.Location = New Point(6, 75)
        Me.FoniaText1_2.Name = "FoniaText1_2"
        Me.FoniaText1_2.Size = New Size(120, 20)
        Me.FoniaText1_2.TabIndex = 5
        Me.Sel_mex_1_2 = New System.Windows.Forms.Button()
        Me.Sel_mex_1_2.Location = New Point(132, 75)
        Me.Sel_mex_1_2.Name = "Sel_mex_1_2"
        Me.Sel_mex_1_2.Size = New Size(86, 25)
        Me.Sel_mex_1_2.TabIndex = 6
        Me.Sel_mex_1_2.Text = "Scegli file"
        Me.Button_play1_2 = New System.Windows.Forms.Button()
        Me.Button_play1_2.Location = New Point(224, 75)
        Me.Button_play1_2.Name = "Button_play1_2"
        Me.Button_play1_2.Size = New Size(105, 25)
        Me.Button_play1_2.TabIndex = 7
        Me.Button_play1_2.Text = "Invia/Preleva"
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button17.Location = New Point(6, 106)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New Size(75, 25)
        Me.Button17.TabIndex = 8
        Me.Button17.Text = ""
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button18.Location = New Point(87, 106)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New Size(75, 25)
        Me.Button18.TabIndex = 9
        Me.Button18.Text = ""
        Me.GroupBox1_mex.Controls.Add(Me.SmsText1_1)
        Me.GroupBox1_mex.Controls.Add(Me.SmsText1_2)
        Me.GroupBox1_mex.Controls.Add(Me.FoniaText1_1)
        Me.GroupBox1_mex.Controls.Add(Me.Sel_mex_1_1)
        Me.GroupBox1_mex.Controls.Add(Me.Button_play1_1)
        Me.GroupBox1_mex.Controls.Add(Me.FoniaText1_2)
        Me.GroupBox1_mex.Controls.Add(Me.Sel_mex_1_2)
        Me.GroupBox1_mex.Controls.Add(Me.Button_play1_2)
        Me.GroupBox1_mex.Controls.Add(Me.Button17)
        Me.GroupBox1_mex.Controls.Add(Me.Button18)
        Me.TabPage7.Controls.Add(Me.GroupBox1)
        Me.TabPage7.Controls.Add(Me.GroupBox_RUB_1)
        Me.TabPage7.Controls.Add(Me.GroupBox1_mex)
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.TabIndex = 1
        Me.TabPage14.Text = "Ingresso 2"
        Me.TabPage14.AutoScroll = True
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2.Location = New Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New Size(386, 180)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.Text = "Ingresso 2"
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label64.Location = New Point(6, 18)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New Size(52, 20)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "Nome"
        Me.TextBox_Et_2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Et_2.Location = New Point(64, 18)
        Me.TextBox_Et_2.Name = "TextBox_Et_2"
        Me.TextBox_Et_2.Size = New Size(120, 20)
        Me.TextBox_Et_2.TabIndex = 1
        Me.Set2 = New System.Windows.Forms.Label()
        Me.Set2.Location = New Point(190, 18)
        Me.Set2.Name = "Set2"
        Me.Set2.Size = New Size(90, 20)
        Me.Set2.TabIndex = 2
        Me.Set2.Text = "Settori"
        Me.SetPar_2 = New System.Windows.Forms.Label()
        Me.SetPar_2.Location = New Point(6, 44)
        Me.SetPar_2.Name = "SetPar_2"
        Me.SetPar_2.Size = New Size(90, 20)
        Me.SetPar_2.TabIndex = 3
        Me.SetPar_2.Text = "SetPar_2"
        Me.Preall_2 = New System.Windows.Forms.ComboBox()
        Me.Preall_2.Location = New Point(102, 44)
        Me.Preall_2.Name = "Preall_2"
        Me.Preall_2.Size = New Size(120, 21)
        Me.Preall_2.TabIndex = 4
        Me.Commutato_2 = New System.Windows.Forms.CheckBox()
        Me.Commutato_2.Location = New Point(6, 71)
        Me.Commutato_2.Name = "Commutato_2"
        Me.Commutato_2.Size = New Size(96, 20)
        Me.Commutato_2.TabIndex = 5
        Me.Commutato_2.Text = "Commutato"
        Me.Bilanciato_2 = New System.Windows.Forms.CheckBox()
        Me.Bilanciato_2.Location = New Point(108, 71)
        Me.Bilanciato_2.Name = "Bilanciato_2"
        Me.Bilanciato_2.Size = New Size(102, 20)
        Me.Bilanciato_2.TabIndex = 6
        Me.Bilanciato_2.Text = "Bilanciato"
        Me.Analogico_2 = New System.Windows.Forms.CheckBox()
        Me.Analogico_2.Location = New Point(216, 71)
        Me.Analogico_2.Name = "Analogico_2"
        Me.Analogico_2.Size = New Size(96, 20)
        Me.Analogico_2.TabIndex = 7
        Me.Analogico_2.Text = "Analogico"
        Me.Settore2_1 = New System.Windows.Forms.CheckBox()
        Me.Settore2_1.Location = New Point(6, 97)
        Me.Settore2_1.Name = "Settore2_1"
        Me.Settore2_1.Size = New Size(89, 20)
        Me.Settore2_1.TabIndex = 8
        Me.Settore2_1.Text = "Settore2_1"
        Me.Settore2_2 = New System.Windows.Forms.CheckBox()
        Me.Settore2_2.Location = New Point(101, 97)
        Me.Settore2_2.Name = "Settore2_2"
        Me.Settore2_2.Size = New Size(89, 20)
        Me.Settore2_2.TabIndex = 9
        Me.Settore2_2.Text = "Settore2_2"
        Me.Settore2_3 = New System.Windows.Forms.CheckBox()
        Me.Settore2_3.Location = New Point(196, 97)
        Me.Settore2_3.Name = "Settore2_3"
        Me.Settore2_3.Size = New Size(89, 20)
        Me.Settore2_3.TabIndex = 10
        Me.Settore2_3.Text = "Settore2_3"
        Me.Settore2_4 = New System.Windows.Forms.CheckBox()
        Me.Settore2_4.Location = New Point(291, 97)
        Me.Settore2_4.Name = "Settore2_4"
        Me.Settore2_4.Size = New Size(89, 20)
        Me.Settore2_4.TabIndex = 11
        Me.Settore2_4.Text = "Settore2_4"
        Me.Sms_2 = New System.Windows.Forms.CheckBox()
        Me.Sms_2.Location = New Point(6, 123)
        Me.Sms_2.Name = "Sms_2"
        Me.Sms_2.Size = New Size(60, 20)
        Me.Sms_2.TabIndex = 12
        Me.Sms_2.Text = "Sms"
        Me.Fonia_2 = New System.Windows.Forms.CheckBox()
        Me.Fonia_2.Location = New Point(72, 123)
        Me.Fonia_2.Name = "Fonia_2"
        Me.Fonia_2.Size = New Size(70, 20)
        Me.Fonia_2.TabIndex = 13
        Me.Fonia_2.Text = "Fonia"
        Me.Uscita1_2 = New System.Windows.Forms.CheckBox()
        Me.Uscita1_2.Location = New Point(148, 123)
        Me.Uscita1_2.Name = "Uscita1_2"
        Me.Uscita1_2.Size = New Size(83, 20)
        Me.Uscita1_2.TabIndex = 14
        Me.Uscita1_2.Text = "Uscita1_2"
        Me.Uscita2_2 = New System.Windows.Forms.CheckBox()
        Me.Uscita2_2.Location = New Point(237, 123)
        Me.Uscita2_2.Name = "Uscita2_2"
        Me.Uscita2_2.Size = New Size(83, 20)
        Me.Uscita2_2.TabIndex = 15
        Me.Uscita2_2.Text = "Uscita2_2"
        Me.BAbil_MEXON_2 = New System.Windows.Forms.Button()
        Me.BAbil_MEXON_2.Location = New Point(6, 149)
        Me.BAbil_MEXON_2.Name = "BAbil_MEXON_2"
        Me.BAbil_MEXON_2.Size = New Size(99, 25)
        Me.BAbil_MEXON_2.TabIndex = 16
        Me.BAbil_MEXON_2.Text = "BAbil_MEXON_2"
        Me.BAbil_MEXOFF_2 = New System.Windows.Forms.Button()
        Me.BAbil_MEXOFF_2.Location = New Point(111, 149)
        Me.BAbil_MEXOFF_2.Name = "BAbil_MEXOFF_2"
        Me.BAbil_MEXOFF_2.Size = New Size(105, 25)
        Me.BAbil_MEXOFF_2.TabIndex = 17
        Me.BAbil_MEXOFF_2.Text = "BAbil_MEXOFF_2"
        Me.BAbil_MEX_ESCL_2 = New System.Windows.Forms.Button()
        Me.BAbil_MEX_ESCL_2.Location = New Point(222, 149)
        Me.BAbil_MEX_ESCL_2.Name = "BAbil_MEX_ESCL_2"
        Me.BAbil_MEX_ESCL_2.Size = New Size(118, 25)
        Me.BAbil_MEX_ESCL_2.TabIndex = 18
        Me.BAbil_MEX_ESCL_2.Text = "BAbil_MEX_ESCL_2"
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.TextBox_Et_2)
        Me.GroupBox2.Controls.Add(Me.Set2)
        Me.GroupBox2.Controls.Add(Me.SetPar_2)
        Me.GroupBox2.Controls.Add(Me.Preall_2)
        Me.GroupBox2.Controls.Add(Me.Commutato_2)
        Me.GroupBox2.Controls.Add(Me.Bilanciato_2)
        Me.GroupBox2.Controls.Add(Me.Analogico_2)
        Me.GroupBox2.Controls.Add(Me.Settore2_1)
        Me.GroupBox2.Controls.Add(Me.Settore2_2)
        Me.GroupBox2.Controls.Add(Me.Settore2_3)
        Me.GroupBox2.Controls.Add(Me.Settore2_4)
        Me.GroupBox2.Controls.Add(Me.Sms_2)
        Me.GroupBox2.Controls.Add(Me.Fonia_2)
        Me.GroupBox2.Controls.Add(Me.Uscita1_2)
        Me.GroupBox2.Controls.Add(Me.Uscita2_2)
        Me.GroupBox2.Controls.Add(Me.BAbil_MEXON_2)
        Me.GroupBox2.Controls.Add(Me.BAbil_MEXOFF_2)
        Me.GroupBox2.Controls.Add(Me.BAbil_MEX_ESCL_2)
        Me.GroupBox_RUB_2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_RUB_2.Location = New Point(398, 6)
        Me.GroupBox_RUB_2.Name = "GroupBox_RUB_2"
        Me.GroupBox_RUB_2.Size = New Size(326, 265)
        Me.GroupBox_RUB_2.TabIndex = 1
        Me.GroupBox_RUB_2.Text = "Rubrica ingresso 2"
        Me.ButtonTEL_2 = New System.Windows.Forms.Button()
        Me.ButtonTEL_2.Location = New Point(6, 18)
        Me.ButtonTEL_2.Name = "ButtonTEL_2"
        Me.ButtonTEL_2.Size = New Size(86, 25)
        Me.ButtonTEL_2.TabIndex = 0
        Me.ButtonTEL_2.Text = "Chiamate"
        Me.ButtonSMS_2 = New System.Windows.Forms.Button()
        Me.ButtonSMS_2.Location = New Point(98, 18)
        Me.ButtonSMS_2.Name = "ButtonSMS_2"
        Me.ButtonSMS_2.Size = New Size(86, 25)
        Me.ButtonSMS_2.TabIndex = 1
        Me.ButtonSMS_2.Text = "Sms"
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label125.Location = New Point(6, 49)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New Size(58, 20)
        Me.Label125.TabIndex = 2
        Me.Label125.Text = "Dest. 1"
        Me.Telefono1IN_2 = New MTGCComboBox()
        Me.Telefono1IN_2.ColumnNum = 3
        Me.Telefono1IN_2.ColumnWidth = "100; 110; 40"
        Me.Telefono1IN_2.Location = New Point(70, 49)
        Me.Telefono1IN_2.Name = "Telefono1IN_2"
        Me.Telefono1IN_2.Size = New Size(250, 21)
        Me.Telefono1IN_2.TabIndex = 3
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label126.Location = New Point(6, 76)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New Size(58, 20)
        Me.Label126.TabIndex = 4
        Me.Label126.Text = "Dest. 2"
        Me.Telefono2IN_2 = New MTGCComboBox()
        Me.Telefono2IN_2.ColumnNum = 3
        Me.Telefono2IN_2.ColumnWidth = "100; 110; 40"
        Me.Telefono2IN_2.Location = New Point(70, 76)
        Me.Telefono2IN_2.Name = "Telefono2IN_2"
        Me.Telefono2IN_2.Size = New Size(250, 21)
        Me.Telefono2IN_2.TabIndex = 5
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label127.Location = New Point(6, 103)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New Size(58, 20)
        Me.Label127.TabIndex = 6
        Me.Label127.Text = "Dest. 3"
        Me.Telefono3IN_2 = New MTGCComboBox()
        Me.Telefono3IN_2.ColumnNum = 3
        Me.Telefono3IN_2.ColumnWidth = "100; 110; 40"
        Me.Telefono3IN_2.Location = New Point(70, 103)
        Me.Telefono3IN_2.Name = "Telefono3IN_2"
        Me.Telefono3IN_2.Size = New Size(250, 21)
        Me.Telefono3IN_2.TabIndex = 7
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label128.Location = New Point(6, 130)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New Size(58, 20)
        Me.Label128.TabIndex = 8
        Me.Label128.Text = "Dest. 4"
        Me.Telefono4IN_2 = New MTGCComboBox()
        Me.Telefono4IN_2.ColumnNum = 3
        Me.Telefono4IN_2.ColumnWidth = "100; 110; 40"
        Me.Telefono4IN_2.Location = New Point(70, 130)
        Me.Telefono4IN_2.Name = "Telefono4IN_2"
        Me.Telefono4IN_2.Size = New Size(250, 21)
        Me.Telefono4IN_2.TabIndex = 9
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label129.Location = New Point(6, 157)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New Size(58, 20)
        Me.Label129.TabIndex = 10
        Me.Label129.Text = "Dest. 5"
        Me.Telefono5IN_2 = New MTGCComboBox()
        Me.Telefono5IN_2.ColumnNum = 3
        Me.Telefono5IN_2.ColumnWidth = "100; 110; 40"
        Me.Telefono5IN_2.Location = New Point(70, 157)
        Me.Telefono5IN_2.Name = "Telefono5IN_2"
        Me.Telefono5IN_2.Size = New Size(250, 21)
        Me.Telefono5IN_2.TabIndex = 11
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label130.Location = New Point(6, 184)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New Size(58, 20)
        Me.Label130.TabIndex = 12
        Me.Label130.Text = "Dest. 6"
        Me.Telefono6IN_2 = New MTGCComboBox()
        Me.Telefono6IN_2.ColumnNum = 3
        Me.Telefono6IN_2.ColumnWidth = "100; 110; 40"
        Me.Telefono6IN_2.Location = New Point(70, 184)
        Me.Telefono6IN_2.Name = "Telefono6IN_2"
        Me.Telefono6IN_2.Size = New Size(250, 21)
        Me.Telefono6IN_2.TabIndex = 13
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label131.Location = New Point(6, 211)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New Size(58, 20)
        Me.Label131.TabIndex = 14
        Me.Label131.Text = "Dest. 7"
        Me.Telefono7IN_2 = New MTGCComboBox()
        Me.Telefono7IN_2.ColumnNum = 3
        Me.Telefono7IN_2.ColumnWidth = "100; 110; 40"
        Me.Telefono7IN_2.Location = New Point(70, 211)
        Me.Telefono7IN_2.Name = "Telefono7IN_2"
        Me.Telefono7IN_2.Size = New Size(250, 21)
        Me.Telefono7IN_2.TabIndex = 15
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label132.Location = New Point(6, 238)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New Size(58, 20)
        Me.Label132.TabIndex = 16
        Me.Label132.Text = "Dest. 8"
        Me.Telefono8IN_2 = New MTGCComboBox()
        Me.Telefono8IN_2.ColumnNum = 3
        Me.Telefono8IN_2.ColumnWidth = "100; 110; 40"
        Me.Telefono8IN_2.Location = New Point(70, 238)
        Me.Telefono8IN_2.Name = "Telefono8IN_2"
        Me.Telefono8IN_2.Size = New Size(250, 21)
        Me.Telefono8IN_2.TabIndex = 17
        Me.GroupBox_RUB_2.Controls.Add(Me.ButtonTEL_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.ButtonSMS_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.Label125)
        Me.GroupBox_RUB_2.Controls.Add(Me.Telefono1IN_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.Label126)
        Me.GroupBox_RUB_2.Controls.Add(Me.Telefono2IN_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.Label127)
        Me.GroupBox_RUB_2.Controls.Add(Me.Telefono3IN_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.Label128)
        Me.GroupBox_RUB_2.Controls.Add(Me.Telefono4IN_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.Label129)
        Me.GroupBox_RUB_2.Controls.Add(Me.Telefono5IN_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.Label130)
        Me.GroupBox_RUB_2.Controls.Add(Me.Telefono6IN_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.Label131)
        Me.GroupBox_RUB_2.Controls.Add(Me.Telefono7IN_2)
        Me.GroupBox_RUB_2.Controls.Add(Me.Label132)
        Me.GroupBox_RUB_2.Controls.Add(Me.Telefono8IN_2)
        Me.GroupBox2_mex = New System.Windows.Forms.GroupBox()
        Me.GroupBox2_mex.Location = New Point(730, 6)
        Me.GroupBox2_mex.Name = "GroupBox2_mex"
        Me.GroupBox2_mex.Size = New Size(335, 137)
        Me.GroupBox2_mex.TabIndex = 2
        Me.GroupBox2_mex.Text = "Messaggi ingresso 2"
        Me.SmsText2_1 = New System.Windows.Forms.TextBox()
        Me.SmsText2_1.Location = New Point(6, 18)
        Me.SmsText2_1.Name = "SmsText2_1"
        Me.SmsText2_1.Size = New Size(120, 20)
        Me.SmsText2_1.TabIndex = 0
        Me.SmsText2_2 = New System.Windows.Forms.TextBox()
        Me.SmsText2_2.Location = New Point(132, 18)
        Me.SmsText2_2.Name = "SmsText2_2"
        Me.SmsText2_2.Size = New Size(120, 20)
        Me.SmsText2_2.TabIndex = 1
        Me.FoniaText2_1 = New System.Windows.Forms.TextBox()
        Me.FoniaText2_1.Location = New Point(6, 44)
        Me.FoniaText2_1.Name = "FoniaText2_1"
        Me.FoniaText2_1.Size = New Size(120, 20)
        Me.FoniaText2_1.TabIndex = 2
        Me.Sel_mex_2_1 = New System.Windows.Forms.Button()
        Me.Sel_mex_2_1.Location = New Point(132, 44)
        Me.Sel_mex_2_1.Name = "Sel_mex_2_1"
        Me.Sel_mex_2_1.Size = New Size(86, 25)
        Me.Sel_mex_2_1.TabIndex = 3
        Me.Sel_mex_2_1.Text = "Scegli file"
        Me.Button_play2_1 = New System.Windows.Forms.Button()
        Me.Button_play2_1.Location = New Point(224, 44)
        Me.Button_play2_1.Name = "Button_play2_1"
        Me.Button_play2_1.Size = New Size(105, 25)
        Me.Button_play2_1.TabIndex = 4
        Me.Button_play2_1.Text = "Invia/Preleva"
        Me.FoniaText2_2 = New System.Windows.Forms.TextBox()
        Me.FoniaText2_2.Location = New Point(6, 75)
        Me.FoniaText2_2.Name = "FoniaText2_2"
        Me.FoniaText2_2.Size = New Size(120, 20)
        Me.FoniaText2_2.TabIndex = 5
        Me.Sel_mex_2_2 = New System.Windows.Forms.Button()
        Me.Sel_mex_2_2.Location = New Point(132, 75)
        Me.Sel_mex_2_2.Name = "Sel_mex_2_2"
        Me.Sel_mex_2_2.Size = New Size(86, 25)
        Me.Sel_mex_2_2.TabIndex = 6
        Me.Sel_mex_2_2.Text = "Scegli file"
        Me.Button_play2_2 = New System.Windows.Forms.Button()
        Me.Button_play2_2.Location = New Point(224, 75)
        Me.Button_play2_2.Name = "Button_play2_2"
        Me.Button_play2_2.Size = New Size(105, 25)
        Me.Button_play2_2.TabIndex = 7
        Me.Button_play2_2.Text = "Invia/Preleva"
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Location = New Point(6, 106)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New Size(75, 25)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = ""
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button5.Location = New Point(87, 106)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New Size(75, 25)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = ""
        Me.GroupBox2_mex.Controls.Add(Me.SmsText2_1)
        Me.GroupBox2_mex.Controls.Add(Me.SmsText2_2)
        Me.GroupBox2_mex.Controls.Add(Me.FoniaText2_1)
        Me.GroupBox2_mex.Controls.Add(Me.Sel_mex_2_1)
        Me.GroupBox2_mex.Controls.Add(Me.Button_play2_1)
        Me.GroupBox2_mex.Controls.Add(Me.FoniaText2_2)
        Me.GroupBox2_mex.Controls.Add(Me.Sel_mex_2_2)
        Me.GroupBox2_mex.Controls.Add(Me.Button_play2_2)
        Me.GroupBox2_mex.Controls.Add(Me.Button2)
        Me.GroupBox2_mex.Controls.Add(Me.Button5)
        Me.TabPage14.Controls.Add(Me.GroupBox2)
        Me.TabPage14.Controls.Add(Me.GroupBox_RUB_2)
        Me.TabPage14.Controls.Add(Me.GroupBox2_mex)
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.TabIndex = 2
        Me.TabPage15.Text = "Ingresso 3"
        Me.TabPage15.AutoScroll = True
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3.Location = New Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New Size(386, 180)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.Text = "Ingresso 3"
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label65.Location = New Point(6, 18)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New Size(52, 20)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "Nome"
        Me.TextBox_Et_3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Et_3.Location = New Point(64, 18)
        Me.TextBox_Et_3.Name = "TextBox_Et_3"
        Me.TextBox_Et_3.Size = New Size(120, 20)
        Me.TextBox_Et_3.TabIndex = 1
        Me.Set3 = New System.Windows.Forms.Label()
        Me.Set3.Location = New Point(190, 18)
        Me.Set3.Name = "Set3"
        Me.Set3.Size = New Size(90, 20)
        Me.Set3.TabIndex = 2
        Me.Set3.Text = "Settori"
        Me.SetPar_3 = New System.Windows.Forms.Label()
        Me.SetPar_3.Location = New Point(6, 44)
        Me.SetPar_3.Name = "SetPar_3"
        Me.SetPar_3.Size = New Size(90, 20)
        Me.SetPar_3.TabIndex = 3
        Me.SetPar_3.Text = "SetPar_3"
        Me.Preall_3 = New System.Windows.Forms.ComboBox()
        Me.Preall_3.Location = New Point(102, 44)
        Me.Preall_3.Name = "Preall_3"
        Me.Preall_3.Size = New Size(120, 21)
        Me.Preall_3.TabIndex = 4
        Me.Commutato_3 = New System.Windows.Forms.CheckBox()
        Me.Commutato_3.Location = New Point(6, 71)
        Me.Commutato_3.Name = "Commutato_3"
        Me.Commutato_3.Size = New Size(96, 20)
        Me.Commutato_3.TabIndex = 5
        Me.Commutato_3.Text = "Commutato"
        Me.Bilanciato_3 = New System.Windows.Forms.CheckBox()
        Me.Bilanciato_3.Location = New Point(108, 71)
        Me.Bilanciato_3.Name = "Bilanciato_3"
        Me.Bilanciato_3.Size = New Size(102, 20)
        Me.Bilanciato_3.TabIndex = 6
        Me.Bilanciato_3.Text = "Bilanciato"
        Me.Analogico_3 = New System.Windows.Forms.CheckBox()
        Me.Analogico_3.Location = New Point(216, 71)
        Me.Analogico_3.Name = "Analogico_3"
        Me.Analogico_3.Size = New Size(96, 20)
        Me.Analogico_3.TabIndex = 7
        Me.Analogico_3.Text = "Analogico"
        Me.Settore3_1 = New System.Windows.Forms.CheckBox()
        Me.Settore3_1.Location = New Point(6, 97)
        Me.Settore3_1.Name = "Settore3_1"
        Me.Settore3_1.Size = New Size(89, 20)
        Me.Settore3_1.TabIndex = 8
        Me.Settore3_1.Text = "Settore3_1"
        Me.Settore3_2 = New System.Windows.Forms.CheckBox()
        Me.Settore3_2.Location = New Point(101, 97)
        Me.Settore3_2.Name = "Settore3_2"
        Me.Settore3_2.Size = New Size(89, 20)
        Me.Settore3_2.TabIndex = 9
        Me.Settore3_2.Text = "Settore3_2"
        Me.Settore3_3 = New System.Windows.Forms.CheckBox()
        Me.Settore3_3.Location = New Point(196, 97)
        Me.Settore3_3.Name = "Settore3_3"
        Me.Settore3_3.Size = New Size(89, 20)
        Me.Settore3_3.TabIndex = 10
        Me.Settore3_3.Text = "Settore3_3"
        Me.Settore3_4 = New System.Windows.Forms.CheckBox()
        Me.Settore3_4.Location = New Point(291, 97)
        Me.Settore3_4.Name = "Settore3_4"
        Me.Settore3_4.Size = New Size(89, 20)
        Me.Settore3_4.TabIndex = 11
        Me.Settore3_4.Text = "Settore3_4"
        Me.Sms_3 = New System.Windows.Forms.CheckBox()
        Me.Sms_3.Location = New Point(6, 123)
        Me.Sms_3.Name = "Sms_3"
        Me.Sms_3.Size = New Size(60, 20)
        Me.Sms_3.TabIndex = 12
        Me.Sms_3.Text = "Sms"
        Me.Fonia_3 = New System.Windows.Forms.CheckBox()
        Me.Fonia_3.Location = New Point(72, 123)
        Me.Fonia_3.Name = "Fonia_3"
        Me.Fonia_3.Size = New Size(70, 20)
        Me.Fonia_3.TabIndex = 13
        Me.Fonia_3.Text = "Fonia"
        Me.Uscita1_3 = New System.Windows.Forms.CheckBox()
        Me.Uscita1_3.Location = New Point(148, 123)
        Me.Uscita1_3.Name = "Uscita1_3"
        Me.Uscita1_3.Size = New Size(83, 20)
        Me.Uscita1_3.TabIndex = 14
        Me.Uscita1_3.Text = "Uscita1_3"
        Me.Uscita2_3 = New System.Windows.Forms.CheckBox()
        Me.Uscita2_3.Location = New Point(237, 123)
        Me.Uscita2_3.Name = "Uscita2_3"
        Me.Uscita2_3.Size = New Size(83, 20)
        Me.Uscita2_3.TabIndex = 15
        Me.Uscita2_3.Text = "Uscita2_3"
        Me.BAbil_MEXON_3 = New System.Windows.Forms.Button()
        Me.BAbil_MEXON_3.Location = New Point(6, 149)
        Me.BAbil_MEXON_3.Name = "BAbil_MEXON_3"
        Me.BAbil_MEXON_3.Size = New Size(99, 25)
        Me.BAbil_MEXON_3.TabIndex = 16
        Me.BAbil_MEXON_3.Text = "BAbil_MEXON_3"
        Me.BAbil_MEXOFF_3 = New System.Windows.Forms.Button()
        Me.BAbil_MEXOFF_3.Location = New Point(111, 149)
        Me.BAbil_MEXOFF_3.Name = "BAbil_MEXOFF_3"
        Me.BAbil_MEXOFF_3.Size = New Size(105, 25)
        Me.BAbil_MEXOFF_3.TabIndex = 17
        Me.BAbil_MEXOFF_3.Text = "BAbil_MEXOFF_3"
        Me.BAbil_MEX_ESCL_3 = New System.Windows.Forms.Button()
        Me.BAbil_MEX_ESCL_3.Location = New Point(222, 149)
        Me.BAbil_MEX_ESCL_3.Name = "BAbil_MEX_ESCL_3"
        Me.BAbil_MEX_ESCL_3.Size = New Size(118, 25)
        Me.BAbil_MEX_ESCL_3.TabIndex = 18
        Me.BAbil_MEX_ESCL_3.Text = "BAbil_MEX_ESCL_3"
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.TextBox_Et_3)
        Me.GroupBox3.Controls.Add(Me.Set3)
        Me.GroupBox3.Controls.Add(Me.SetPar_3)
        Me.GroupBox3.Controls.Add(Me.Preall_3)
        Me.GroupBox3.Controls.Add(Me.Commutato_3)
        Me.GroupBox3.Controls.Add(Me.Bilanciato_3)
        Me.GroupBox3.Controls.Add(Me.Analogico_3)
        Me.GroupBox3.Controls.Add(Me.Settore3_1)
        Me.GroupBox3.Controls.Add(Me.Settore3_2)
        Me.GroupBox3.Controls.Add(Me.Settore3_3)
        Me.GroupBox3.Controls.Add(Me.Settore3_4)
        Me.GroupBox3.Controls.Add(Me.Sms_3)
        Me.GroupBox3.Controls.Add(Me.Fonia_3)
        Me.GroupBox3.Controls.Add(Me.Uscita1_3)
        Me.GroupBox3.Controls.Add(Me.Uscita2_3)
        Me.GroupBox3.Controls.Add(Me.BAbil_MEXON_3)
        Me.GroupBox3.Controls.Add(Me.BAbil_MEXOFF_3)
        Me.GroupBox3.Controls.Add(Me.BAbil_MEX_ESCL_3)
        Me.GroupBox_RUB_3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_RUB_3.Location = New Point(398, 6)
        Me.GroupBox_RUB_3.Name = "GroupBox_RUB_3"
        Me.GroupBox_RUB_3.Size = New Size(326, 265)
        Me.GroupBox_RUB_3.TabIndex = 1
        Me.GroupBox_RUB_3.Text = "Rubrica ingresso 3"
        Me.ButtonTEL_3 = New System.Windows.Forms.Button()
        Me.ButtonTEL_3.Location = New Point(6, 18)
        Me.ButtonTEL_3.Name = "ButtonTEL_3"
        Me.ButtonTEL_3.Size = New Size(86, 25)
        Me.ButtonTEL_3.TabIndex = 0
        Me.ButtonTEL_3.Text = "Chiamate"
        Me.ButtonSMS_3 = New System.Windows.Forms.Button()
        Me.ButtonSMS_3.Location = New Point(98, 18)
        Me.ButtonSMS_3.Name = "ButtonSMS_3"
        Me.ButtonSMS_3.Size = New Size(86, 25)
        Me.ButtonSMS_3.TabIndex = 1
        Me.ButtonSMS_3.Text = "Sms"
        Me.Label261 = New System.Windows.Forms.Label()
        Me.Label261.Location = New Point(6, 49)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New Size(58, 20)
        Me.Label261.TabIndex = 2
        Me.Label261.Text = "Dest. 1"
        Me.Telefono1IN_3 = New MTGCComboBox()
        Me.Telefono1IN_3.ColumnNum = 3
        Me.Telefono1IN_3.ColumnWidth = "100; 110; 40"
        Me.Telefono1IN_3.Location = New Point(70, 49)
        Me.Telefono1IN_3.Name = "Telefono1IN_3"
        Me.Telefono1IN_3.Size = New Size(250, 21)
        Me.Telefono1IN_3.TabIndex = 3
        Me.Label262 = New System.Windows.Forms.Label()
        Me.Label262.Location = New Point(6, 76)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New Size(58, 20)
        Me.Label262.TabIndex = 4
        Me.Label262.Text = "Dest. 2"
        Me.Telefono2IN_3 = New MTGCComboBox()
        Me.Telefono2IN_3.ColumnNum = 3
        Me.Telefono2IN_3.ColumnWidth = "100; 110; 40"
        Me.Telefono2IN_3.Location = New Point(70, 76)
        Me.Telefono2IN_3.Name = "Telefono2IN_3"
        Me.Telefono2IN_3.Size = New Size(250, 21)
        Me.Telefono2IN_3.TabIndex = 5
        Me.Label263 = New System.Windows.Forms.Label()
        Me.Label263.Location = New Point(6, 103)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New Size(58, 20)
        Me.Label263.TabIndex = 6
        Me.Label263.Text = "Dest. 3"
        Me.Telefono3IN_3 = New MTGCComboBox()
        Me.Telefono3IN_3.ColumnNum = 3
        Me.Telefono3IN_3.ColumnWidth = "100; 110; 40"
        Me.Telefono3IN_3.Location = New Point(70, 103)
        Me.Telefono3IN_3.Name = "Telefono3IN_3"
        Me.Telefono3IN_3.Size = New Size(250, 21)
        Me.Telefono3IN_3.TabIndex = 7
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label264.Location = New Point(6, 130)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New Size(58, 20)
        Me.Label264.TabIndex = 8
        Me.Label264.Text = "Dest. 4"
        Me.Telefono4IN_3 = New MTGCComboBox()
        Me.Telefono4IN_3.ColumnNum = 3
        Me.Telefono4IN_3.ColumnWidth = "100; 110; 40"
        Me.Telefono4IN_3.Location = New Point(70, 130)
        Me.Telefono4IN_3.Name = "Telefono4IN_3"
        Me.Telefono4IN_3.Size = New Size(250, 21)
        Me.Telefono4IN_3.TabIndex = 9
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label265.Location = New Point(6, 157)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New Size(58, 20)
        Me.Label265.TabIndex = 10
        Me.Label265.Text = "Dest. 5"
        Me.Telefono5IN_3 = New MTGCComboBox()
        Me.Telefono5IN_3.ColumnNum = 3
        Me.Telefono5IN_3.ColumnWidth = "100; 110; 40"
        Me.Telefono5IN_3.Location = New Point(70, 157)
        Me.Telefono5IN_3.Name = "Telefono5IN_3"
        Me.Telefono5IN_3.Size = New Size(250, 21)
        Me.Telefono5IN_3.TabIndex = 11
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label266.Location = New Point(6, 184)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New Size(58, 20)
        Me.Label266.TabIndex = 12
        Me.Label266.Text = "Dest. 6"
        Me.Telefono6IN_3 = New MTGCComboBox()
        Me.Telefono6IN_3.ColumnNum = 3
        Me.Telefono6IN_3.ColumnWidth = "100; 110; 40"
        Me.Telefono6IN_3.Location = New Point(70, 184)
        Me.Telefono6IN_3.Name = "Telefono6IN_3"
        Me.Telefono6IN_3.Size = New Size(250, 21)
        Me.Telefono6IN_3.TabIndex = 13
        Me.Label267 = New System.Windows.Forms.Label()
        Me.Label267.Location = New Point(6, 211)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New Size(58, 20)
        Me.Label267.TabIndex = 14
        Me.Label267.Text = "Dest. 7"
        Me.Telefono7IN_3 = New MTGCComboBox()
        Me.Telefono7IN_3.ColumnNum = 3
        Me.Telefono7IN_3.ColumnWidth = "100; 110; 40"
        Me.Telefono7IN_3.Location = New Point(70, 211)
        Me.Telefono7IN_3.Name = "Telefono7IN_3"
        Me.Telefono7IN_3.Size = New Size(250, 21)
        Me.Telefono7IN_3.TabIndex = 15
        Me.Label268 = New System.Windows.Forms.Label()
        Me.Label268.Location = New Point(6, 238)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New Size(58, 20)
        Me.Label268.TabIndex = 16
        Me.Label268.Text = "Dest. 8"
        Me.Telefono8IN_3 = New MTGCComboBox()
        Me.Telefono8IN_3.ColumnNum = 3
        Me.Telefono8IN_3.ColumnWidth = "100; 110; 40"
        Me.Telefono8IN_3.Location = New Point(70, 238)
        Me.Telefono8IN_3.Name = "Telefono8IN_3"
        Me.Telefono8IN_3.Size = New Size(250, 21)
        Me.Telefono8IN_3.TabIndex = 17
        Me.GroupBox_RUB_3.Controls.Add(Me.ButtonTEL_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.ButtonSMS_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.Label261)
        Me.GroupBox_RUB_3.Controls.Add(Me.Telefono1IN_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.Label262)
        Me.GroupBox_RUB_3.Controls.Add(Me.Telefono2IN_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.Label263)
        Me.GroupBox_RUB_3.Controls.Add(Me.Telefono3IN_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.Label264)
        Me.GroupBox_RUB_3.Controls.Add(Me.Telefono4IN_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.Label265)
        Me.GroupBox_RUB_3.Controls.Add(Me.Telefono5IN_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.Label266)
        Me.GroupBox_RUB_3.Controls.Add(Me.Telefono6IN_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.Label267)
        Me.GroupBox_RUB_3.Controls.Add(Me.Telefono7IN_3)
        Me.GroupBox_RUB_3.Controls.Add(Me.Label268)
        Me.GroupBox_RUB_3.Controls.Add(Me.Telefono8IN_3)
        Me.GroupBox3_mex = New System.Windows.Forms.GroupBox()
        Me.GroupBox3_mex.Location = New Point(730, 6)
        Me.GroupBox3_mex.Name = "GroupBox3_mex"
        Me.GroupBox3_mex.Size = New Size(335, 137)
        Me.GroupBox3_mex.TabIndex = 2
        Me.GroupBox3_mex.Text = "Messaggi ingresso 3"
        Me.SmsText3_1 = New System.Windows.Forms.TextBox()
        Me.SmsText3_1.Location = New Point(6, 18)
        Me.SmsText3_1.Name = "SmsText3_1"
        Me.SmsText3_1.Size = New Size(120, 20)
        Me.SmsText3_1.TabIndex = 0
        Me.SmsText3_2 = New System.Windows.Forms.TextBox()
        Me.SmsText3_2.Location = New Point(132, 18)
        Me.SmsText3_2.Name = "SmsText3_2"
        Me.SmsText3_2.Size = New Size(120, 20)
        Me.SmsText3_2.TabIndex = 1
        Me.FoniaText3_1 = New System.Windows.Forms.TextBox()
        Me.FoniaText3_1.Location = New Point(6, 44)
        Me.FoniaText3_1.Name = "FoniaText3_1"
        Me.FoniaText3_1.Size = New Size(120, 20)
        Me.FoniaText3_1.TabIndex = 2
        Me.Sel_mex_3_1 = New System.Windows.Forms.Button()
        Me.Sel_mex_3_1.Location = New Point(132, 44)
        Me.Sel_mex_3_1.Name = "Sel_mex_3_1"
        Me.Sel_mex_3_1.Size = New Size(86, 25)
        Me.Sel_mex_3_1.TabIndex = 3
        Me.Sel_mex_3_1.Text = "Scegli file"
        Me.Button_play3_1 = New System.Windows.Forms.Button()
        Me.Button_play3_1.Location = New Point(224, 44)
        Me.Button_play3_1.Name = "Button_play3_1"
        Me.Button_play3_1.Size = New Size(105, 25)
        Me.Button_play3_1.TabIndex = 4
        Me.Button_play3_1.Text = "Invia/Preleva"
        Me.FoniaText3_2 = New System.Windows.Forms.TextBox()
        Me.FoniaText3_2.Location = New Point(6, 75)
        Me.FoniaText3_2.Name = "FoniaText3_2"
        Me.FoniaText3_2.Size = New Size(120, 20)
        Me.FoniaText3_2.TabIndex = 5
        Me.Sel_mex_3_2 = New System.Windows.Forms.Button()
        Me.Sel_mex_3_2.Location = New Point(132, 75)
        Me.Sel_mex_3_2.Name = "Sel_mex_3_2"
        Me.Sel_mex_3_2.Size = New Size(86, 25)
        Me.Sel_mex_3_2.TabIndex = 6
        Me.Sel_mex_3_2.Text = "Scegli file"
        Me.Button_play3_2 = New System.Windows.Forms.Button()
        Me.Button_play3_2.Location = New Point(224, 75)
        Me.Button_play3_2.Name = "Button_play3_2"
        Me.Button_play3_2.Size = New Size(105, 25)
        Me.Button_play3_2.TabIndex = 7
        Me.Button_play3_2.Text = "Invia/Preleva"
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button7.Location = New Point(6, 106)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New Size(75, 25)
        Me.Button7.TabIndex = 8
        Me.Button7.Text = ""
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button9.Location = New Point(87, 106)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New Size(75, 25)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = ""
        Me.GroupBox3_mex.Controls.Add(Me.SmsText3_1)
        Me.GroupBox3_mex.Controls.Add(Me.SmsText3_2)
        Me.GroupBox3_mex.Controls.Add(Me.FoniaText3_1)
        Me.GroupBox3_mex.Controls.Add(Me.Sel_mex_3_1)
        Me.GroupBox3_mex.Controls.Add(Me.Button_play3_1)
        Me.GroupBox3_mex.Controls.Add(Me.FoniaText3_2)
        Me.GroupBox3_mex.Controls.Add(Me.Sel_mex_3_2)
        Me.GroupBox3_mex.Controls.Add(Me.Button_play3_2)
        Me.GroupBox3_mex.Controls.Add(Me.Button7)
        Me.GroupBox3_mex.Controls.Add(Me.Button9)
        Me.TabPage15.Controls.Add(Me.GroupBox3)
        Me.TabPage15.Controls.Add(Me.GroupBox_RUB_3)
        Me.TabPage15.Controls.Add(Me.GroupBox3_mex)
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.TabIndex = 3
        Me.TabPage16.Text = "Ingresso 4"
        Me.TabPage16.AutoScroll = True
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4.Location = New Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New Size(386, 180)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.Text = "Ingresso 4"
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label66.Location = New Point(6, 18)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New Size(52, 20)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "Nome"
        Me.TextBox_Et_4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Et_4.Location = New Point(64, 18)
        Me.TextBox_Et_4.Name = "TextBox_Et_4"
        Me.TextBox_Et_4.Size = New Size(120, 20)
        Me.TextBox_Et_4.TabIndex = 1
        Me.Set4 = New System.Windows.Forms.Label()
        Me.Set4.Location = New Point(190, 18)
        Me.Set4.Name = "Set4"
        Me.Set4.Size = New Size(90, 20)
        Me.Set4.TabIndex = 2
        Me.Set4.Text = "Settori"
        Me.SetPar_4 = New System.Windows.Forms.Label()
        Me.SetPar_4.Location = New Point(6, 44)
        Me.SetPar_4.Name = "SetPar_4"
        Me.SetPar_4.Size = New Size(90, 20)
        Me.SetPar_4.TabIndex = 3
        Me.SetPar_4.Text = "SetPar_4"
        Me.Preall_4 = New System.Windows.Forms.ComboBox()
        Me.Preall_4.Location = New Point(102, 44)
        Me.Preall_4.Name = "Preall_4"
        Me.Preall_4.Size = New Size(120, 21)
        Me.Preall_4.TabIndex = 4
        Me.Commutato_4 = New System.Windows.Forms.CheckBox()
        Me.Commutato_4.Location = New Point(6, 71)
        Me.Commutato_4.Name = "Commutato_4"
        Me.Commutato_4.Size = New Size(96, 20)
        Me.Commutato_4.TabIndex = 5
        Me.Commutato_4.Text = "Commutato"
        Me.Bilanciato_4 = New System.Windows.Forms.CheckBox()
        Me.Bilanciato_4.Location = New Point(108, 71)
        Me.Bilanciato_4.Name = "Bilanciato_4"
        Me.Bilanciato_4.Size = New Size(102, 20)
        Me.Bilanciato_4.TabIndex = 6
        Me.Bilanciato_4.Text = "Bilanciato"
        Me.Analogico_4 = New System.Windows.Forms.CheckBox()
        Me.Analogico_4.Location = New Point(216, 71)
        Me.Analogico_4.Name = "Analogico_4"
        Me.Analogico_4.Size = New Size(96, 20)
        Me.Analogico_4.TabIndex = 7
        Me.Analogico_4.Text = "Analogico"
        Me.Settore4_1 = New System.Windows.Forms.CheckBox()
        Me.Settore4_1.Location = New Point(6, 97)
        Me.Settore4_1.Name = "Settore4_1"
        Me.Settore4_1.Size = New Size(89, 20)
        Me.Settore4_1.TabIndex = 8
        Me.Settore4_1.Text = "Settore4_1"
        Me.Settore4_2 = New System.Windows.Forms.CheckBox()
        Me.Settore4_2.Location = New Point(101, 97)
        Me.Settore4_2.Name = "Settore4_2"
        Me.Settore4_2.Size = New Size(89, 20)
        Me.Settore4_2.TabIndex = 9
        Me.Settore4_2.Text = "Settore4_2"
        Me.Settore4_3 = New System.Windows.Forms.CheckBox()
        Me.Settore4_3.Location = New Point(196, 97)
        Me.Settore4_3.Name = "Settore4_3"
        Me.Settore4_3.Size = New Size(89, 20)
        Me.Settore4_3.TabIndex = 10
        Me.Settore4_3.Text = "Settore4_3"
        Me.Settore4_4 = New System.Windows.Forms.CheckBox()
        Me.Settore4_4.Location = New Point(291, 97)
        Me.Settore4_4.Name = "Settore4_4"
        Me.Settore4_4.Size = New Size(89, 20)
        Me.Settore4_4.TabIndex = 11
        Me.Settore4_4.Text = "Settore4_4"
        Me.Sms_4 = New System.Windows.Forms.CheckBox()
        Me.Sms_4.Location = New Point(6, 123)
        Me.Sms_4.Name = "Sms_4"
        Me.Sms_4.Size = New Size(60, 20)
        Me.Sms_4.TabIndex = 12
        Me.Sms_4.Text = "Sms"
        Me.Fonia_4 = New System.Windows.Forms.CheckBox()
        Me.Fonia_4.Location = New Point(72, 123)
        Me.Fonia_4.Name = "Fonia_4"
        Me.Fonia_4.Size = New Size(70, 20)
        Me.Fonia_4.TabIndex = 13
        Me.Fonia_4.Text = "Fonia"
        Me.Uscita1_4 = New System.Windows.Forms.CheckBox()
        Me.Uscita1_4.Location = New Point(148, 123)
        Me.Uscita1_4.Name = "Uscita1_4"
        Me.Uscita1_4.Size = New Size(83, 20)
        Me.Uscita1_4.TabIndex = 14
        Me.Uscita1_4.Text = "Uscita1_4"
        Me.Uscita2_4 = New System.Windows.Forms.CheckBox()
        Me.Uscita2_4.Location = New Point(237, 123)
        Me.Uscita2_4.Name = "Uscita2_4"
        Me.Uscita2_4.Size = New Size(83, 20)
        Me.Uscita2_4.TabIndex = 15
        Me.Uscita2_4.Text = "Uscita2_4"
        Me.BAbil_MEXON_4 = New System.Windows.Forms.Button()
        Me.BAbil_MEXON_4.Location = New Point(6, 149)
        Me.BAbil_MEXON_4.Name = "BAbil_MEXON_4"
        Me.BAbil_MEXON_4.Size = New Size(99, 25)
        Me.BAbil_MEXON_4.TabIndex = 16
        Me.BAbil_MEXON_4.Text = "BAbil_MEXON_4"
        Me.BAbil_MEXOFF_4 = New System.Windows.Forms.Button()
        Me.BAbil_MEXOFF_4.Location = New Point(111, 149)
        Me.BAbil_MEXOFF_4.Name = "BAbil_MEXOFF_4"
        Me.BAbil_MEXOFF_4.Size = New Size(105, 25)
        Me.BAbil_MEXOFF_4.TabIndex = 17
        Me.BAbil_MEXOFF_4.Text = "BAbil_MEXOFF_4"
        Me.BAbil_MEX_ESCL_4 = New System.Windows.Forms.Button()
        Me.BAbil_MEX_ESCL_4.Location = New Point(222, 149)
        Me.BAbil_MEX_ESCL_4.Name = "BAbil_MEX_ESCL_4"
        Me.BAbil_MEX_ESCL_4.Size = New Size(118, 25)
        Me.BAbil_MEX_ESCL_4.TabIndex = 18
        Me.BAbil_MEX_ESCL_4.Text = "BAbil_MEX_ESCL_4"
        Me.GroupBox4.Controls.Add(Me.Label66)
        Me.GroupBox4.Controls.Add(Me.TextBox_Et_4)
        Me.GroupBox4.Controls.Add(Me.Set4)
        Me.GroupBox4.Controls.Add(Me.SetPar_4)
        Me.GroupBox4.Controls.Add(Me.Preall_4)
        Me.GroupBox4.Controls.Add(Me.Commutato_4)
        Me.GroupBox4.Controls.Add(Me.Bilanciato_4)
        Me.GroupBox4.Controls.Add(Me.Analogico_4)
        Me.GroupBox4.Controls.Add(Me.Settore4_1)
        Me.GroupBox4.Controls.Add(Me.Settore4_2)
        Me.GroupBox4.Controls.Add(Me.Settore4_3)
        Me.GroupBox4.Controls.Add(Me.Settore4_4)
        Me.GroupBox4.Controls.Add(Me.Sms_4)
        Me.GroupBox4.Controls.Add(Me.Fonia_4)
        Me.GroupBox4.Controls.Add(Me.Uscita1_4)
        Me.GroupBox4.Controls.Add(Me.Uscita2_4)
        Me.GroupBox4.Controls.Add(Me.BAbil_MEXON_4)
        Me.GroupBox4.Controls.Add(Me.BAbil_MEXOFF_4)
        Me.GroupBox4.Controls.Add(Me.BAbil_MEX_ESCL_4)
        Me.GroupBox_RUB_4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_RUB_4.Location = New Point(398, 6)
        Me.GroupBox_RUB_4.Name = "GroupBox_RUB_4"
        Me.GroupBox_RUB_4.Size = New Size(326, 265)
        Me.GroupBox_RUB_4.TabIndex = 1
        Me.GroupBox_RUB_4.Text = "Rubrica ingresso 4"
        Me.ButtonTEL_4 = New System.Windows.Forms.Button()
        Me.ButtonTEL_4.Location = New Point(6, 18)
        Me.ButtonTEL_4.Name = "ButtonTEL_4"
        Me.ButtonTEL_4.Size = New Size(86, 25)
        Me.ButtonTEL_4.TabIndex = 0
        Me.ButtonTEL_4.Text = "Chiamate"
        Me.ButtonSMS_4 = New System.Windows.Forms.Button()
        Me.ButtonSMS_4.Location = New Point(98, 18)
        Me.ButtonSMS_4.Name = "ButtonSMS_4"
        Me.ButtonSMS_4.Size = New Size(86, 25)
        Me.ButtonSMS_4.TabIndex = 1
        Me.ButtonSMS_4.Text = "Sms"
        Me.Label349 = New System.Windows.Forms.Label()
        Me.Label349.Location = New Point(6, 49)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New Size(58, 20)
        Me.Label349.TabIndex = 2
        Me.Label349.Text = "Dest. 1"
        Me.Telefono1IN_4 = New MTGCComboBox()
        Me.Telefono1IN_4.ColumnNum = 3
        Me.Telefono1IN_4.ColumnWidth = "100; 110; 40"
        Me.Telefono1IN_4.Location = New Point(70, 49)
        Me.Telefono1IN_4.Name = "Telefono1IN_4"
        Me.Telefono1IN_4.Size = New Size(250, 21)
        Me.Telefono1IN_4.TabIndex = 3
        Me.Label350 = New System.Windows.Forms.Label()
        Me.Label350.Location = New Point(6, 76)
        Me.Label350.Name = "Label350"
        Me.Label350.Size = New Size(58, 20)
        Me.Label350.TabIndex = 4
        Me.Label350.Text = "Dest. 2"
        Me.Telefono2IN_4 = New MTGCComboBox()
        Me.Telefono2IN_4.ColumnNum = 3
        Me.Telefono2IN_4.ColumnWidth = "100; 110; 40"
        Me.Telefono2IN_4.Location = New Point(70, 76)
        Me.Telefono2IN_4.Name = "Telefono2IN_4"
        Me.Telefono2IN_4.Size = New Size(250, 21)
        Me.Telefono2IN_4.TabIndex = 5
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label351.Location = New Point(6, 103)
        Me.Label351.Name = "Label351"
        Me.Label351.Size = New Size(58, 20)
        Me.Label351.TabIndex = 6
        Me.Label351.Text = "Dest. 3"
        Me.Telefono3IN_4 = New MTGCComboBox()
        Me.Telefono3IN_4.ColumnNum = 3
        Me.Telefono3IN_4.ColumnWidth = "100; 110; 40"
        Me.Telefono3IN_4.Location = New Point(70, 103)
        Me.Telefono3IN_4.Name = "Telefono3IN_4"
        Me.Telefono3IN_4.Size = New Size(250, 21)
        Me.Telefono3IN_4.TabIndex = 7
        Me.Label352 = New System.Windows.Forms.Label()
        Me.Label352.Location = New Point(6, 130)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New Size(58, 20)
        Me.Label352.TabIndex = 8
        Me.Label352.Text = "Dest. 4"
        Me.Telefono4IN_4 = New MTGCComboBox()
        Me.Telefono4IN_4.ColumnNum = 3
        Me.Telefono4IN_4.ColumnWidth = "100; 110; 40"
        Me.Telefono4IN_4.Location = New Point(70, 130)
        Me.Telefono4IN_4.Name = "Telefono4IN_4"
        Me.Telefono4IN_4.Size = New Size(250, 21)
        Me.Telefono4IN_4.TabIndex = 9
        Me.Label353 = New System.Windows.Forms.Label()
        Me.Label353.Location = New Point(6, 157)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New Size(58, 20)
        Me.Label353.TabIndex = 10
        Me.Label353.Text = "Dest. 5"
        Me.Telefono5IN_4 = New MTGCComboBox()
        Me.Telefono5IN_4.ColumnNum = 3
        Me.Telefono5IN_4.ColumnWidth = "100; 110; 40"
        Me.Telefono5IN_4.Location = New Point(70, 157)
        Me.Telefono5IN_4.Name = "Telefono5IN_4"
        Me.Telefono5IN_4.Size = New Size(250, 21)
        Me.Telefono5IN_4.TabIndex = 11
        Me.Label354 = New System.Windows.Forms.Label()
        Me.Label354.Location = New Point(6, 184)
        Me.Label354.Name = "Label354"
        Me.Label354.Size = New Size(58, 20)
        Me.Label354.TabIndex = 12
        Me.Label354.Text = "Dest. 6"
        Me.Telefono6IN_4 = New MTGCComboBox()
        Me.Telefono6IN_4.ColumnNum = 3
        Me.Telefono6IN_4.ColumnWidth = "100; 110; 40"
        Me.Telefono6IN_4.Location = New Point(70, 184)
        Me.Telefono6IN_4.Name = "Telefono6IN_4"
        Me.Telefono6IN_4.Size = New Size(250, 21)
        Me.Telefono6IN_4.TabIndex = 13
        Me.Label355 = New System.Windows.Forms.Label()
        Me.Label355.Location = New Point(6, 211)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New Size(58, 20)
        Me.Label355.TabIndex = 14
        Me.Label355.Text = "Dest. 7"
        Me.Telefono7IN_4 = New MTGCComboBox()
        Me.Telefono7IN_4.ColumnNum = 3
        Me.Telefono7IN_4.ColumnWidth = "100; 110; 40"
        Me.Telefono7IN_4.Location = New Point(70, 211)
        Me.Telefono7IN_4.Name = "Telefono7IN_4"
        Me.Telefono7IN_4.Size = New Size(250, 21)
        Me.Telefono7IN_4.TabIndex = 15
        Me.Label356 = New System.Windows.Forms.Label()
        Me.Label356.Location = New Point(6, 238)
        Me.Label356.Name = "Label356"
        Me.Label356.Size = New Size(58, 20)
        Me.Label356.TabIndex = 16
        Me.Label356.Text = "Dest. 8"
        Me.Telefono8IN_4 = New MTGCComboBox()
        Me.Telefono8IN_4.ColumnNum = 3
        Me.Telefono8IN_4.ColumnWidth = "100; 110; 40"
        Me.Telefono8IN_4.Location = New Point(70, 238)
        Me.Telefono8IN_4.Name = "Telefono8IN_4"
        Me.Telefono8IN_4.Size = New Size(250, 21)
        Me.Telefono8IN_4.TabIndex = 17
        Me.GroupBox_RUB_4.Controls.Add(Me.ButtonTEL_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.ButtonSMS_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.Label349)
        Me.GroupBox_RUB_4.Controls.Add(Me.Telefono1IN_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.Label350)
        Me.GroupBox_RUB_4.Controls.Add(Me.Telefono2IN_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.Label351)
        Me.GroupBox_RUB_4.Controls.Add(Me.Telefono3IN_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.Label352)
        Me.GroupBox_RUB_4.Controls.Add(Me.Telefono4IN_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.Label353)
        Me.GroupBox_RUB_4.Controls.Add(Me.Telefono5IN_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.Label354)
        Me.GroupBox_RUB_4.Controls.Add(Me.Telefono6IN_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.Label355)
        Me.GroupBox_RUB_4.Controls.Add(Me.Telefono7IN_4)
        Me.GroupBox_RUB_4.Controls.Add(Me.Label356)
        Me.GroupBox_RUB_4.Controls.Add(Me.Telefono8IN_4)
        Me.GroupBox4_mex = New System.Windows.Forms.GroupBox()
        Me.GroupBox4_mex.Location = New Point(730, 6)
        Me.GroupBox4_mex.Name = "GroupBox4_mex"
        Me.GroupBox4_mex.Size = New Size(335, 137)
        Me.GroupBox4_mex.TabIndex = 2
        Me.GroupBox4_mex.Text = "Messaggi ingresso 4"
        Me.SmsText4_1 = New System.Windows.Forms.TextBox()
        Me.SmsText4_1.Location = New Point(6, 18)
        Me.SmsText4_1.Name = "SmsText4_1"
        Me.SmsText4_1.Size = New Size(120, 20)
        Me.SmsText4_1.TabIndex = 0
        Me.SmsText4_2 = New System.Windows.Forms.TextBox()
        Me.SmsText4_2.Location = New Point(132, 18)
        Me.SmsText4_2.Name = "SmsText4_2"
        Me.SmsText4_2.Size = New Size(120, 20)
        Me.SmsText4_2.TabIndex = 1
        Me.FoniaText4_1 = New System.Windows.Forms.TextBox()
        Me.FoniaText4_1.Location = New Point(6, 44)
        Me.FoniaText4_1.Name = "FoniaText4_1"
        Me.FoniaText4_1.Size = New Size(120, 20)
        Me.FoniaText4_1.TabIndex = 2
        Me.Sel_mex_4_1 = New System.Windows.Forms.Button()
        Me.Sel_mex_4_1.Location = New Point(132, 44)
        Me.Sel_mex_4_1.Name = "Sel_mex_4_1"
        Me.Sel_mex_4_1.Size = New Size(86, 25)
        Me.Sel_mex_4_1.TabIndex = 3
        Me.Sel_mex_4_1.Text = "Scegli file"
        Me.Button_play4_1 = New System.Windows.Forms.Button()
        Me.Button_play4_1.Location = New Point(224, 44)
        Me.Button_play4_1.Name = "Button_play4_1"
        Me.Button_play4_1.Size = New Size(105, 25)
        Me.Button_play4_1.TabIndex = 4
        Me.Button_play4_1.Text = "Invia/Preleva"
        Me.FoniaText4_2 = New System.Windows.Forms.TextBox()
        Me.FoniaText4_2.Location = New Point(6, 75)
        Me.FoniaText4_2.Name = "FoniaText4_2"
        Me.FoniaText4_2.Size = New Size(120, 20)
        Me.FoniaText4_2.TabIndex = 5
        Me.Sel_mex_4_2 = New System.Windows.Forms.Button()
        Me.Sel_mex_4_2.Location = New Point(132, 75)
        Me.Sel_mex_4_2.Name = "Sel_mex_4_2"
        Me.Sel_mex_4_2.Size = New Size(86, 25)
        Me.Sel_mex_4_2.TabIndex = 6
        Me.Sel_mex_4_2.Text = "Scegli file"
        Me.Button_play4_2 = New System.Windows.Forms.Button()
        Me.Button_play4_2.Location = New Point(224, 75)
        Me.Button_play4_2.Name = "Button_play4_2"
        Me.Button_play4_2.Size = New Size(105, 25)
        Me.Button_play4_2.TabIndex = 7
        Me.Button_play4_2.Text = "Invia/Preleva"
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button11.Location = New Point(6, 106)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New Size(75, 25)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = ""
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button13.Location = New Point(87, 106)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New Size(75, 25)
        Me.Button13.TabIndex = 9
        Me.Button13.Text = ""
        Me.GroupBox4_mex.Controls.Add(Me.SmsText4_1)
        Me.GroupBox4_mex.Controls.Add(Me.SmsText4_2)
        Me.GroupBox4_mex.Controls.Add(Me.FoniaText4_1)
        Me.GroupBox4_mex.Controls.Add(Me.Sel_mex_4_1)
        Me.GroupBox4_mex.Controls.Add(Me.Button_play4_1)
        Me.GroupBox4_mex.Controls.Add(Me.FoniaText4_2)
        Me.GroupBox4_mex.Controls.Add(Me.Sel_mex_4_2)
        Me.GroupBox4_mex.Controls.Add(Me.Button_play4_2)
        Me.GroupBox4_mex.Controls.Add(Me.Button11)
        Me.GroupBox4_mex.Controls.Add(Me.Button13)
        Me.TabPage16.Controls.Add(Me.GroupBox4)
        Me.TabPage16.Controls.Add(Me.GroupBox_RUB_4)
        Me.TabPage16.Controls.Add(Me.GroupBox4_mex)
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.TabIndex = 4
        Me.TabPage17.Text = "Ingresso 5"
        Me.TabPage17.AutoScroll = True
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5.Location = New Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New Size(386, 180)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.Text = "Ingresso 5"
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label67.Location = New Point(6, 18)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New Size(52, 20)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "Nome"
        Me.TextBox_Et_5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Et_5.Location = New Point(64, 18)
        Me.TextBox_Et_5.Name = "TextBox_Et_5"
        Me.TextBox_Et_5.Size = New Size(120, 20)
        Me.TextBox_Et_5.TabIndex = 1
        Me.Set5 = New System.Windows.Forms.Label()
        Me.Set5.Location = New Point(190, 18)
        Me.Set5.Name = "Set5"
        Me.Set5.Size = New Size(90, 20)
        Me.Set5.TabIndex = 2
        Me.Set5.Text = "Settori"
        Me.SetPar_5 = New System.Windows.Forms.Label()
        Me.SetPar_5.Location = New Point(6, 44)
        Me.SetPar_5.Name = "SetPar_5"
        Me.SetPar_5.Size = New Size(90, 20)
        Me.SetPar_5.TabIndex = 3
        Me.SetPar_5.Text = "SetPar_5"
        Me.Preall_5 = New System.Windows.Forms.ComboBox()
        Me.Preall_5.Location = New Point(102, 44)
        Me.Preall_5.Name = "Preall_5"
        Me.Preall_5.Size = New Size(120, 21)
        Me.Preall_5.TabIndex = 4
        Me.Commutato_5 = New System.Windows.Forms.CheckBox()
        Me.Commutato_5.Location = New Point(6, 71)
        Me.Commutato_5.Name = "Commutato_5"
        Me.Commutato_5.Size = New Size(96, 20)
        Me.Commutato_5.TabIndex = 5
        Me.Commutato_5.Text = "Commutato"
        Me.Bilanciato_5 = New System.Windows.Forms.CheckBox()
        Me.Bilanciato_5.Location = New Point(108, 71)
        Me.Bilanciato_5.Name = "Bilanciato_5"
        Me.Bilanciato_5.Size = New Size(102, 20)
        Me.Bilanciato_5.TabIndex = 6
        Me.Bilanciato_5.Text = "Bilanciato"
        Me.Analogico_5 = New System.Windows.Forms.CheckBox()
        Me.Analogico_5.Location = New Point(216, 71)
        Me.Analogico_5.Name = "Analogico_5"
        Me.Analogico_5.Size = New Size(96, 20)
        Me.Analogico_5.TabIndex = 7
        Me.Analogico_5.Text = "Analogico"
        Me.Settore5_1 = New System.Windows.Forms.CheckBox()
        Me.Settore5_1.Location = New Point(6, 97)
        Me.Settore5_1.Name = "Settore5_1"
        Me.Settore5_1.Size = New Size(89, 20)
        Me.Settore5_1.TabIndex = 8
        Me.Settore5_1.Text = "Settore5_1"
        Me.Settore5_2 = New System.Windows.Forms.CheckBox()
        Me.Settore5_2.Location = New Point(101, 97)
        Me.Settore5_2.Name = "Settore5_2"
        Me.Settore5_2.Size = New Size(89, 20)
        Me.Settore5_2.TabIndex = 9
        Me.Settore5_2.Text = "Settore5_2"
        Me.Settore5_3 = New System.Windows.Forms.CheckBox()
        Me.Settore5_3.Location = New Point(196, 97)
        Me.Settore5_3.Name = "Settore5_3"
        Me.Settore5_3.Size = New Size(89, 20)
        Me.Settore5_3.TabIndex = 10
        Me.Settore5_3.Text = "Settore5_3"
        Me.Settore5_4 = New System.Windows.Forms.CheckBox()
        Me.Settore5_4.Location = New Point(291, 97)
        Me.Settore5_4.Name = "Settore5_4"
        Me.Settore5_4.Size = New Size(89, 20)
        Me.Settore5_4.TabIndex = 11
        Me.Settore5_4.Text = "Settore5_4"
        Me.Sms_5 = New System.Windows.Forms.CheckBox()
        Me.Sms_5.Location = New Point(6, 123)
        Me.Sms_5.Name = "Sms_5"
        Me.Sms_5.Size = New Size(60, 20)
        Me.Sms_5.TabIndex = 12
        Me.Sms_5.Text = "Sms"
        Me.Fonia_5 = New System.Windows.Forms.CheckBox()
        Me.Fonia_5.Location = New Point(72, 123)
        Me.Fonia_5.Name = "Fonia_5"
        Me.Fonia_5.Size = New Size(70, 20)
        Me.Fonia_5.TabIndex = 13
        Me.Fonia_5.Text = "Fonia"
        Me.Uscita1_5 = New System.Windows.Forms.CheckBox()
        Me.Uscita1_5.Location = New Point(148, 123)
        Me.Uscita1_5.Name = "Uscita1_5"
        Me.Uscita1_5.Size = New Size(83, 20)
        Me.Uscita1_5.TabIndex = 14
        Me.Uscita1_5.Text = "Uscita1_5"
        Me.Uscita2_5 = New System.Windows.Forms.CheckBox()
        Me.Uscita2_5.Location = New Point(237, 123)
        Me.Uscita2_5.Name = "Uscita2_5"
        Me.Uscita2_5.Size = New Size(83, 20)
        Me.Uscita2_5.TabIndex = 15
        Me.Uscita2_5.Text = "Uscita2_5"
        Me.BAbil_MEXON_5 = New System.Windows.Forms.Button()
        Me.BAbil_MEXON_5.Location = New Point(6, 149)
        Me.BAbil_MEXON_5.Name = "BAbil_MEXON_5"
        Me.BAbil_MEXON_5.Size = New Size(99, 25)
        Me.BAbil_MEXON_5.TabIndex = 16
        Me.BAbil_MEXON_5.Text = "BAbil_MEXON_5"
        Me.BAbil_MEXOFF_5 = New System.Windows.Forms.Button()
        Me.BAbil_MEXOFF_5.Location = New Point(111, 149)
        Me.BAbil_MEXOFF_5.Name = "BAbil_MEXOFF_5"
        Me.BAbil_MEXOFF_5.Size = New Size(105, 25)
        Me.BAbil_MEXOFF_5.TabIndex = 17
        Me.BAbil_MEXOFF_5.Text = "BAbil_MEXOFF_5"
        Me.BAbil_MEX_ESCL_5 = New System.Windows.Forms.Button()
        Me.BAbil_MEX_ESCL_5.Location = New Point(222, 149)
        Me.BAbil_MEX_ESCL_5.Name = "BAbil_MEX_ESCL_5"
        Me.BAbil_MEX_ESCL_5.Size = New Size(118, 25)
        Me.BAbil_MEX_ESCL_5.TabIndex = 18
        Me.BAbil_MEX_ESCL_5.Text = "BAbil_MEX_ESCL_5"
        Me.GroupBox5.Controls.Add(Me.Label67)
        Me.GroupBox5.Controls.Add(Me.TextBox_Et_5)
        Me.GroupBox5.Controls.Add(Me.Set5)
        Me.GroupBox5.Controls.Add(Me.SetPar_5)
        Me.GroupBox5.Controls.Add(Me.Preall_5)
        Me.GroupBox5.Controls.Add(Me.Commutato_5)
        Me.GroupBox5.Controls.Add(Me.Bilanciato_5)
        Me.GroupBox5.Controls.Add(Me.Analogico_5)
        Me.GroupBox5.Controls.Add(Me.Settore5_1)
        Me.GroupBox5.Controls.Add(Me.Settore5_2)
        Me.GroupBox5.Controls.Add(Me.Settore5_3)
        Me.GroupBox5.Controls.Add(Me.Settore5_4)
        Me.GroupBox5.Controls.Add(Me.Sms_5)
        Me.GroupBox5.Controls.Add(Me.Fonia_5)
        Me.GroupBox5.Controls.Add(Me.Uscita1_5)
        Me.GroupBox5.Controls.Add(Me.Uscita2_5)
        Me.GroupBox5.Controls.Add(Me.BAbil_MEXON_5)
        Me.GroupBox5.Controls.Add(Me.BAbil_MEXOFF_5)
        Me.GroupBox5.Controls.Add(Me.BAbil_MEX_ESCL_5)
        Me.GroupBox_RUB_5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_RUB_5.Location = New Point(398, 6)
        Me.GroupBox_RUB_5.Name = "GroupBox_RUB_5"
        Me.GroupBox_RUB_5.Size = New Size(326, 265)
        Me.GroupBox_RUB_5.TabIndex = 1
        Me.GroupBox_RUB_5.Text = "Rubrica ingresso 5"
        Me.ButtonTEL_5 = New System.Windows.Forms.Button()
        Me.ButtonTEL_5.Location = New Point(6, 18)
        Me.ButtonTEL_5.Name = "ButtonTEL_5"
        Me.ButtonTEL_5.Size = New Size(86, 25)
        Me.ButtonTEL_5.TabIndex = 0
        Me.ButtonTEL_5.Text = "Chiamate"
        Me.ButtonSMS_5 = New System.Windows.Forms.Button()
        Me.ButtonSMS_5.Location = New Point(98, 18)
        Me.ButtonSMS_5.Name = "ButtonSMS_5"
        Me.ButtonSMS_5.Size = New Size(86, 25)
        Me.ButtonSMS_5.TabIndex = 1
        Me.ButtonSMS_5.Text = "Sms"
        Me.Label333 = New System.Windows.Forms.Label()
        Me.Label333.Location = New Point(6, 49)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New Size(58, 20)
        Me.Label333.TabIndex = 2
        Me.Label333.Text = "Dest. 1"
        Me.Telefono1IN_5 = New MTGCComboBox()
        Me.Telefono1IN_5.ColumnNum = 3
        Me.Telefono1IN_5.ColumnWidth = "100; 110; 40"
        Me.Telefono1IN_5.Location = New Point(70, 49)
        Me.Telefono1IN_5.Name = "Telefono1IN_5"
        Me.Telefono1IN_5.Size = New Size(250, 21)
        Me.Telefono1IN_5.TabIndex = 3
        Me.Label334 = New System.Windows.Forms.Label()
        Me.Label334.Location = New Point(6, 76)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New Size(58, 20)
        Me.Label334.TabIndex = 4
        Me.Label334.Text = "Dest. 2"
        Me.Telefono2IN_5 = New MTGCComboBox()
        Me.Telefono2IN_5.ColumnNum = 3
        Me.Telefono2IN_5.ColumnWidth = "100; 110; 40"
        Me.Telefono2IN_5.Location = New Point(70, 76)
        Me.Telefono2IN_5.Name = "Telefono2IN_5"
        Me.Telefono2IN_5.Size = New Size(250, 21)
        Me.Telefono2IN_5.TabIndex = 5
        Me.Label335 = New System.Windows.Forms.Label()
        Me.Label335.Location = New Point(6, 103)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New Size(58, 20)
        Me.Label335.TabIndex = 6
        Me.Label335.Text = "Dest. 3"
        Me.Telefono3IN_5 = New MTGCComboBox()
        Me.Telefono3IN_5.ColumnNum = 3
        Me.Telefono3IN_5.ColumnWidth = "100; 110; 40"
        Me.Telefono3IN_5.Location = New Point(70, 103)
        Me.Telefono3IN_5.Name = "Telefono3IN_5"
        Me.Telefono3IN_5.Size = New Size(250, 21)
        Me.Telefono3IN_5.TabIndex = 7
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label336.Location = New Point(6, 130)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New Size(58, 20)
        Me.Label336.TabIndex = 8
        Me.Label336.Text = "Dest. 4"
        Me.Telefono4IN_5 = New MTGCComboBox()
        Me.Telefono4IN_5.ColumnNum = 3
        Me.Telefono4IN_5.ColumnWidth = "100; 110; 40"
        Me.Telefono4IN_5.Location = New Point(70, 130)
        Me.Telefono4IN_5.Name = "Telefono4IN_5"
        Me.Telefono4IN_5.Size = New Size(250, 21)
        Me.Telefono4IN_5.TabIndex = 9
        Me.Label337 = New System.Windows.Forms.Label()
        Me.Label337.Location = New Point(6, 157)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New Size(58, 20)
        Me.Label337.TabIndex = 10
        Me.Label337.Text = "Dest. 5"
        Me.Telefono5IN_5 = New MTGCComboBox()
        Me.Telefono5IN_5.ColumnNum = 3
        Me.Telefono5IN_5.ColumnWidth = "100; 110; 40"
        Me.Telefono5IN_5.Location = New Point(70, 157)
        Me.Telefono5IN_5.Name = "Telefono5IN_5"
        Me.Telefono5IN_5.Size = New Size(250, 21)
        Me.Telefono5IN_5.TabIndex = 11
        Me.Label338 = New System.Windows.Forms.Label()
        Me.Label338.Location = New Point(6, 184)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New Size(58, 20)
        Me.Label338.TabIndex = 12
        Me.Label338.Text = "Dest. 6"
        Me.Telefono6IN_5 = New MTGCComboBox()
        Me.Telefono6IN_5.ColumnNum = 3
        Me.Telefono6IN_5.ColumnWidth = "100; 110; 40"
        Me.Telefono6IN_5.Location = New Point(70, 184)
        Me.Telefono6IN_5.Name = "Telefono6IN_5"
        Me.Telefono6IN_5.Size = New Size(250, 21)
        Me.Telefono6IN_5.TabIndex = 13
        Me.Label339 = New System.Windows.Forms.Label()
        Me.Label339.Location = New Point(6, 211)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New Size(58, 20)
        Me.Label339.TabIndex = 14
        Me.Label339.Text = "Dest. 7"
        Me.Telefono7IN_5 = New MTGCComboBox()
        Me.Telefono7IN_5.ColumnNum = 3
        Me.Telefono7IN_5.ColumnWidth = "100; 110; 40"
        Me.Telefono7IN_5.Location = New Point(70, 211)
        Me.Telefono7IN_5.Name = "Telefono7IN_5"
        Me.Telefono7IN_5.Size = New Size(250, 21)
        Me.Telefono7IN_5.TabIndex = 15
        Me.Label340 = New System.Windows.Forms.Label()
        Me.Label340.Location = New Point(6, 238)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New Size(58, 20)
        Me.Label340.TabIndex = 16
        Me.Label340.Text = "Dest. 8"
        Me.Telefono8IN_5 = New MTGCComboBox()
        Me.Telefono8IN_5.ColumnNum = 3
        Me.Telefono8IN_5.ColumnWidth = "100; 110; 40"
        Me.Telefono8IN_5.Location = New Point(70, 238)
        Me.Telefono8IN_5.Name = "Telefono8IN_5"
        Me.Telefono8IN_5.Size = New Size(250, 21)
        Me.Telefono8IN_5.TabIndex = 17
        Me.GroupBox_RUB_5.Controls.Add(Me.ButtonTEL_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.ButtonSMS_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.Label333)
        Me.GroupBox_RUB_5.Controls.Add(Me.Telefono1IN_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.Label334)
        Me.GroupBox_RUB_5.Controls.Add(Me.Telefono2IN_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.Label335)
        Me.GroupBox_RUB_5.Controls.Add(Me.Telefono3IN_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.Label336)
        Me.GroupBox_RUB_5.Controls.Add(Me.Telefono4IN_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.Label337)
        Me.GroupBox_RUB_5.Controls.Add(Me.Telefono5IN_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.Label338)
        Me.GroupBox_RUB_5.Controls.Add(Me.Telefono6IN_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.Label339)
        Me.GroupBox_RUB_5.Controls.Add(Me.Telefono7IN_5)
        Me.GroupBox_RUB_5.Controls.Add(Me.Label340)
        Me.GroupBox_RUB_5.Controls.Add(Me.Telefono8IN_5)
        Me.GroupBox5_mex = New System.Windows.Forms.GroupBox()
        Me.GroupBox5_mex.Location = New Point(730, 6)
        Me.GroupBox5_mex.Name = "GroupBox5_mex"
        Me.GroupBox5_mex.Size = New Size(335, 137)
        Me.GroupBox5_mex.TabIndex = 2
        Me.GroupBox5_mex.Text = "Messaggi ingresso 5"
        Me.SmsText5_1 = New System.Windows.Forms.TextBox()
        Me.SmsText5_1.Location = New Point(6, 18)
        Me.SmsText5_1.Name = "SmsText5_1"
        Me.SmsText5_1.Size = New Size(120, 20)
        Me.SmsText5_1.TabIndex = 0
        Me.SmsText5_2 = New System.Windows.Forms.TextBox()
        Me.SmsText5_2.Location = New Point(132, 18)
        Me.SmsText5_2.Name = "SmsText5_2"
        Me.SmsText5_2.Size = New Size(120, 20)
        Me.SmsText5_2.TabIndex = 1
        Me.FoniaText5_1 = New System.Windows.Forms.TextBox()
        Me.FoniaText5_1.Location = New Point(6, 44)
        Me.FoniaText5_1.Name = "FoniaText5_1"
        Me.FoniaText5_1.Size = New Size(120, 20)
        Me.FoniaText5_1.TabIndex = 2
        Me.Sel_mex_5_1 = New System.Windows.Forms.Button()
        Me.Sel_mex_5_1.Location = New Point(132, 44)
        Me.Sel_mex_5_1.Name = "Sel_mex_5_1"
        Me.Sel_mex_5_1.Size = New Size(86, 25)
        Me.Sel_mex_5_1.TabIndex = 3
        Me.Sel_mex_5_1.Text = "Scegli file"
        Me.Button_play5_1 = New System.Windows.Forms.Button()
        Me.Button_play5_1.Location = New Point(224, 44)
        Me.Button_play5_1.Name = "Button_play5_1"
        Me.Button_play5_1.Size = New Size(105, 25)
        Me.Button_play5_1.TabIndex = 4
        Me.Button_play5_1.Text = "Invia/Preleva"
        Me.FoniaText5_2 = New System.Windows.Forms.TextBox()
        Me.FoniaText5_2.Location = New Point(6, 75)
        Me.FoniaText5_2.Name = "FoniaText5_2"
        Me.FoniaText5_2.Size = New Size(120, 20)
        Me.FoniaText5_2.TabIndex = 5
        Me.Sel_mex_5_2 = New System.Windows.Forms.Button()
        Me.Sel_mex_5_2.Location = New Point(132, 75)
        Me.Sel_mex_5_2.Name = "Sel_mex_5_2"
        Me.Sel_mex_5_2.Size = New Size(86, 25)
        Me.Sel_mex_5_2.TabIndex = 6
        Me.Sel_mex_5_2.Text = "Scegli file"
        Me.Button_play5_2 = New System.Windows.Forms.Button()
        Me.Button_play5_2.Location = New Point(224, 75)
        Me.Button_play5_2.Name = "Button_play5_2"
        Me.Button_play5_2.Size = New Size(105, 25)
        Me.Button_play5_2.TabIndex = 7
        Me.Button_play5_2.Text = "Invia/Preleva"
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button15.Location = New Point(6, 106)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New Size(75, 25)
        Me.Button15.TabIndex = 8
        Me.Button15.Text = ""
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button19.Location = New Point(87, 106)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New Size(75, 25)
        Me.Button19.TabIndex = 9
        Me.Button19.Text = ""
        Me.GroupBox5_mex.Controls.Add(Me.SmsText5_1)
        Me.GroupBox5_mex.Controls.Add(Me.SmsText5_2)
        Me.GroupBox5_mex.Controls.Add(Me.FoniaText5_1)
        Me.GroupBox5_mex.Controls.Add(Me.Sel_mex_5_1)
        Me.GroupBox5_mex.Controls.Add(Me.Button_play5_1)
        Me.GroupBox5_mex.Controls.Add(Me.FoniaText5_2)
        Me.GroupBox5_mex.Controls.Add(Me.Sel_mex_5_2)
        Me.GroupBox5_mex.Controls.Add(Me.Button_play5_2)
        Me.GroupBox5_mex.Controls.Add(Me.Button15)
        Me.GroupBox5_mex.Controls.Add(Me.Button19)
        Me.TabPage17.Controls.Add(Me.GroupBox5)
        Me.TabPage17.Controls.Add(Me.GroupBox_RUB_5)
        Me.TabPage17.Controls.Add(Me.GroupBox5_mex)
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.TabIndex = 5
        Me.TabPage18.Text = "Ingresso 6"
        Me.TabPage18.AutoScroll = True
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6.Location = New Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New Size(386, 180)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.Text = "Ingresso 6"
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label69.Location = New Point(6, 18)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New Size(52, 20)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Nome"
        Me.TextBox_Et_6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Et_6.Location = New Point(64, 18)
        Me.TextBox_Et_6.Name = "TextBox_Et_6"
        Me.TextBox_Et_6.Size = New Size(120, 20)
        Me.TextBox_Et_6.TabIndex = 1
        Me.Set6 = New System.Windows.Forms.Label()
        Me.Set6.Location = New Point(190, 18)
        Me.Set6.Name = "Set6"
        Me.Set6.Size = New Size(90, 20)
        Me.Set6.TabIndex = 2
        Me.Set6.Text = "Settori"
        Me.SetPar_6 = New System.Windows.Forms.Label()
        Me.SetPar_6.Location = New Point(6, 44)
        Me.SetPar_6.Name = "SetPar_6"
        Me.SetPar_6.Size = New Size(90, 20)
        Me.SetPar_6.TabIndex = 3
        Me.SetPar_6.Text = "SetPar_6"
        Me.Preall_6 = New System.Windows.Forms.ComboBox()
        Me.Preall_6.Location = New Point(102, 44)
        Me.Preall_6.Name = "Preall_6"
        Me.Preall_6.Size = New Size(120, 21)
        Me.Preall_6.TabIndex = 4
        Me.Commutato_6 = New System.Windows.Forms.CheckBox()
        Me.Commutato_6.Location = New Point(6, 71)
        Me.Commutato_6.Name = "Commutato_6"
        Me.Commutato_6.Size = New Size(96, 20)
        Me.Commutato_6.TabIndex = 5
        Me.Commutato_6.Text = "Commutato"
        Me.Bilanciato_6 = New System.Windows.Forms.CheckBox()
        Me.Bilanciato_6.Location = New Point(108, 71)
        Me.Bilanciato_6.Name = "Bilanciato_6"
        Me.Bilanciato_6.Size = New Size(102, 20)
        Me.Bilanciato_6.TabIndex = 6
        Me.Bilanciato_6.Text = "Bilanciato"
        Me.Analogico_6 = New System.Windows.Forms.CheckBox()
        Me.Analogico_6.Location = New Point(216, 71)
        Me.Analogico_6.Name = "Analogico_6"
        Me.Analogico_6.Size = New Size(96, 20)
        Me.Analogico_6.TabIndex = 7
        Me.Analogico_6.Text = "Analogico"
        Me.Settore6_1 = New System.Windows.Forms.CheckBox()
        Me.Settore6_1.Location = New Point(6, 97)
        Me.Settore6_1.Name = "Settore6_1"
        Me.Settore6_1.Size = New Size(89, 20)
        Me.Settore6_1.TabIndex = 8
        Me.Settore6_1.Text = "Settore6_1"
        Me.Settore6_2 = New System.Windows.Forms.CheckBox()
        Me.Settore6_2.Location = New Point(101, 97)
        Me.Settore6_2.Name = "Settore6_2"
        Me.Settore6_2.Size = New Size(89, 20)
        Me.Settore6_2.TabIndex = 9
        Me.Settore6_2.Text = "Settore6_2"
        Me.Settore6_3 = New System.Windows.Forms.CheckBox()
        Me.Settore6_3.Location = New Point(196, 97)
        Me.Settore6_3.Name = "Settore6_3"
        Me.Settore6_3.Size = New Size(89, 20)
        Me.Settore6_3.TabIndex = 10
        Me.Settore6_3.Text = "Settore6_3"
        Me.Settore6_4 = New System.Windows.Forms.CheckBox()
        Me.Settore6_4.Location = New Point(291, 97)
        Me.Settore6_4.Name = "Settore6_4"
        Me.Settore6_4.Size = New Size(89, 20)
        Me.Settore6_4.TabIndex = 11
        Me.Settore6_4.Text = "Settore6_4"
        Me.Sms_6 = New System.Windows.Forms.CheckBox()
        Me.Sms_6.Location = New Point(6, 123)
        Me.Sms_6.Name = "Sms_6"
        Me.Sms_6.Size = New Size(60, 20)
        Me.Sms_6.TabIndex = 12
        Me.Sms_6.Text = "Sms"
        Me.Fonia_6 = New System.Windows.Forms.CheckBox()
        Me.Fonia_6.Location = New Point(72, 123)
        Me.Fonia_6.Name = "Fonia_6"
        Me.Fonia_6.Size = New Size(70, 20)
        Me.Fonia_6.TabIndex = 13
        Me.Fonia_6.Text = "Fonia"
        Me.Uscita1_6 = New System.Windows.Forms.CheckBox()
        Me.Uscita1_6.Location = New Point(148, 123)
        Me.Uscita1_6.Name = "Uscita1_6"
        Me.Uscita1_6.Size = New Size(83, 20)
        Me.Uscita1_6.TabIndex = 14
        Me.Uscita1_6.Text = "Uscita1_6"
        Me.Uscita2_6 = New System.Windows.Forms.CheckBox()
        Me.Uscita2_6.Location = New Point(237, 123)
        Me.Uscita2_6.Name = "Uscita2_6"
        Me.Uscita2_6.Size = New Size(83, 20)
        Me.Uscita2_6.TabIndex = 15
        Me.Uscita2_6.Text = "Uscita2_6"
        Me.BAbil_MEXON_6 = New System.Windows.Forms.Button()
        Me.BAbil_MEXON_6.Location = New Point(6, 149)
        Me.BAbil_MEXON_6.Name = "BAbil_MEXON_6"
        Me.BAbil_MEXON_6.Size = New Size(99, 25)
        Me.BAbil_MEXON_6.TabIndex = 16
        Me.BAbil_MEXON_6.Text = "BAbil_MEXON_6"
        Me.BAbil_MEXOFF_6 = New System.Windows.Forms.Button()
        Me.BAbil_MEXOFF_6.Location = New Point(111, 149)
        Me.BAbil_MEXOFF_6.Name = "BAbil_MEXOFF_6"
        Me.BAbil_MEXOFF_6.Size = New Size(105, 25)
        Me.BAbil_MEXOFF_6.TabIndex = 17
        Me.BAbil_MEXOFF_6.Text = "BAbil_MEXOFF_6"
        Me.BAbil_MEX_ESCL_6 = New System.Windows.Forms.Button()
        Me.BAbil_MEX_ESCL_6.Location = New Point(222, 149)
        Me.BAbil_MEX_ESCL_6.Name = "BAbil_MEX_ESCL_6"
        Me.BAbil_MEX_ESCL_6.Size = New Size(118, 25)
        Me.BAbil_MEX_ESCL_6.TabIndex = 18
        Me.BAbil_MEX_ESCL_6.Text = "BAbil_MEX_ESCL_6"
        Me.GroupBox6.Controls.Add(Me.Label69)
        Me.GroupBox6.Controls.Add(Me.TextBox_Et_6)
        Me.GroupBox6.Controls.Add(Me.Set6)
        Me.GroupBox6.Controls.Add(Me.SetPar_6)
        Me.GroupBox6.Controls.Add(Me.Preall_6)
        Me.GroupBox6.Controls.Add(Me.Commutato_6)
        Me.GroupBox6.Controls.Add(Me.Bilanciato_6)
        Me.GroupBox6.Controls.Add(Me.Analogico_6)
        Me.GroupBox6.Controls.Add(Me.Settore6_1)
        Me.GroupBox6.Controls.Add(Me.Settore6_2)
        Me.GroupBox6.Controls.Add(Me.Settore6_3)
        Me.GroupBox6.Controls.Add(Me.Settore6_4)
        Me.GroupBox6.Controls.Add(Me.Sms_6)
        Me.GroupBox6.Controls.Add(Me.Fonia_6)
        Me.GroupBox6.Controls.Add(Me.Uscita1_6)
        Me.GroupBox6.Controls.Add(Me.Uscita2_6)
        Me.GroupBox6.Controls.Add(Me.BAbil_MEXON_6)
        Me.GroupBox6.Controls.Add(Me.BAbil_MEXOFF_6)
        Me.GroupBox6.Controls.Add(Me.BAbil_MEX_ESCL_6)
        Me.GroupBox_RUB_6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_RUB_6.Location = New Point(398, 6)
        Me.GroupBox_RUB_6.Name = "GroupBox_RUB_6"
        Me.GroupBox_RUB_6.Size = New Size(326, 265)
        Me.GroupBox_RUB_6.TabIndex = 1
        Me.GroupBox_RUB_6.Text = "Rubrica ingresso 6"
        Me.ButtonTEL_6 = New System.Windows.Forms.Button()
        Me.ButtonTEL_6.Location = New Point(6, 18)
        Me.ButtonTEL_6.Name = "ButtonTEL_6"
        Me.ButtonTEL_6.Size = New Size(86, 25)
        Me.ButtonTEL_6.TabIndex = 0
        Me.ButtonTEL_6.Text = "Chiamate"
        Me.ButtonSMS_6 = New System.Windows.Forms.Button()
        Me.ButtonSMS_6.Location = New Point(98, 18)
        Me.ButtonSMS_6.Name = "ButtonSMS_6"
        Me.ButtonSMS_6.Size = New Size(86, 25)
        Me.ButtonSMS_6.TabIndex = 1
        Me.ButtonSMS_6.Text = "Sms"
        Me.Label269 = New System.Windows.Forms.Label()
        Me.Label269.Location = New Point(6, 49)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New Size(58, 20)
        Me.Label269.TabIndex = 2
        Me.Label269.Text = "Dest. 1"
        Me.Telefono1IN_6 = New MTGCComboBox()
        Me.Telefono1IN_6.ColumnNum = 3
        Me.Telefono1IN_6.ColumnWidth = "100; 110; 40"
        Me.Telefono1IN_6.Location = New Point(70, 49)
        Me.Telefono1IN_6.Name = "Telefono1IN_6"
        Me.Telefono1IN_6.Size = New Size(250, 21)
        Me.Telefono1IN_6.TabIndex = 3
        Me.Label270 = New System.Windows.Forms.Label()
        Me.Label270.Location = New Point(6, 76)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New Size(58, 20)
        Me.Label270.TabIndex = 4
        Me.Label270.Text = "Dest. 2"
        Me.Telefono2IN_6 = New MTGCComboBox()
        Me.Telefono2IN_6.ColumnNum = 3
        Me.Telefono2IN_6.ColumnWidth = "100; 110; 40"
        Me.Telefono2IN_6.Location = New Point(70, 76)
        Me.Telefono2IN_6.Name = "Telefono2IN_6"
        Me.Telefono2IN_6.Size = New Size(250, 21)
        Me.Telefono2IN_6.TabIndex = 5
        Me.Label271 = New System.Windows.Forms.Label()
        Me.Label271.Location = New Point(6, 103)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New Size(58, 20)
        Me.Label271.TabIndex = 6
        Me.Label271.Text = "Dest. 3"
        Me.Telefono3IN_6 = New MTGCComboBox()
        Me.Telefono3IN_6.ColumnNum = 3
        Me.Telefono3IN_6.ColumnWidth = "100; 110; 40"
        Me.Telefono3IN_6.Location = New Point(70, 103)
        Me.Telefono3IN_6.Name = "Telefono3IN_6"
        Me.Telefono3IN_6.Size = New Size(250, 21)
        Me.Telefono3IN_6.TabIndex = 7
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label272.Location = New Point(6, 130)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New Size(58, 20)
        Me.Label272.TabIndex = 8
        Me.Label272.Text = "Dest. 4"
        Me.Telefono4IN_6 = New MTGCComboBox()
        Me.Telefono4IN_6.ColumnNum = 3
        Me.Telefono4IN_6.ColumnWidth = "100; 110; 40"
        Me.Telefono4IN_6.Location = New Point(70, 130)
        Me.Telefono4IN_6.Name = "Telefono4IN_6"
        Me.Telefono4IN_6.Size = New Size(250, 21)
        Me.Telefono4IN_6.TabIndex = 9
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label273.Location = New Point(6, 157)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New Size(58, 20)
        Me.Label273.TabIndex = 10
        Me.Label273.Text = "Dest. 5"
        Me.Telefono5IN_6 = New MTGCComboBox()
        Me.Telefono5IN_6.ColumnNum = 3
        Me.Telefono5IN_6.ColumnWidth = "100; 110; 40"
        Me.Telefono5IN_6.Location = New Point(70, 157)
        Me.Telefono5IN_6.Name = "Telefono5IN_6"
        Me.Telefono5IN_6.Size = New Size(250, 21)
        Me.Telefono5IN_6.TabIndex = 11
        Me.Label274 = New System.Windows.Forms.Label()
        Me.Label274.Location = New Point(6, 184)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New Size(58, 20)
        Me.Label274.TabIndex = 12
        Me.Label274.Text = "Dest. 6"
        Me.Telefono6IN_6 = New MTGCComboBox()
        Me.Telefono6IN_6.ColumnNum = 3
        Me.Telefono6IN_6.ColumnWidth = "100; 110; 40"
        Me.Telefono6IN_6.Location = New Point(70, 184)
        Me.Telefono6IN_6.Name = "Telefono6IN_6"
        Me.Telefono6IN_6.Size = New Size(250, 21)
        Me.Telefono6IN_6.TabIndex = 13
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label275.Location = New Point(6, 211)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New Size(58, 20)
        Me.Label275.TabIndex = 14
        Me.Label275.Text = "Dest. 7"
        Me.Telefono7IN_6 = New MTGCComboBox()
        Me.Telefono7IN_6.ColumnNum = 3
        Me.Telefono7IN_6.ColumnWidth = "100; 110; 40"
        Me.Telefono7IN_6.Location = New Point(70, 211)
        Me.Telefono7IN_6.Name = "Telefono7IN_6"
        Me.Telefono7IN_6.Size = New Size(250, 21)
        Me.Telefono7IN_6.TabIndex = 15
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label276.Location = New Point(6, 238)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New Size(58, 20)
        Me.Label276.TabIndex = 16
        Me.Label276.Text = "Dest. 8"
        Me.Telefono8IN_6 = New MTGCComboBox()
        Me.Telefono8IN_6.ColumnNum = 3
        Me.Telefono8IN_6.ColumnWidth = "100; 110; 40"
        Me.Telefono8IN_6.Location = New Point(70, 238)
        Me.Telefono8IN_6.Name = "Telefono8IN_6"
        Me.Telefono8IN_6.Size = New Size(250, 21)
        Me.Telefono8IN_6.TabIndex = 17
        Me.GroupBox_RUB_6.Controls.Add(Me.ButtonTEL_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.ButtonSMS_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.Label269)
        Me.GroupBox_RUB_6.Controls.Add(Me.Telefono1IN_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.Label270)
        Me.GroupBox_RUB_6.Controls.Add(Me.Telefono2IN_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.Label271)
        Me.GroupBox_RUB_6.Controls.Add(Me.Telefono3IN_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.Label272)
        Me.GroupBox_RUB_6.Controls.Add(Me.Telefono4IN_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.Label273)
        Me.GroupBox_RUB_6.Controls.Add(Me.Telefono5IN_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.Label274)
        Me.GroupBox_RUB_6.Controls.Add(Me.Telefono6IN_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.Label275)
        Me.GroupBox_RUB_6.Controls.Add(Me.Telefono7IN_6)
        Me.GroupBox_RUB_6.Controls.Add(Me.Label276)
        Me.GroupBox_RUB_6.Controls.Add(Me.Telefono8IN_6)
        Me.GroupBox6_mex = New System.Windows.Forms.GroupBox()
        Me.GroupBox6_mex.Location = New Point(730, 6)
        Me.GroupBox6_mex.Name = "GroupBox6_mex"
        Me.GroupBox6_mex.Size = New Size(335, 137)
        Me.GroupBox6_mex.TabIndex = 2
        Me.GroupBox6_mex.Text = "Messaggi ingresso 6"
        Me.SmsText6_1 = New System.Windows.Forms.TextBox()
        Me.SmsText6_1.Location = New Point(6, 18)
        Me.SmsText6_1.Name = "SmsText6_1"
        Me.SmsText6_1.Size = New Size(120, 20)
        Me.SmsText6_1.TabIndex = 0
        Me.SmsText6_2 = New System.Windows.Forms.TextBox()
        Me.SmsText6_2.Location = New Point(132, 18)
        Me.SmsText6_2.Name = "SmsText6_2"
        Me.SmsText6_2.Size = New Size(120, 20)
        Me.SmsText6_2.TabIndex = 1
        Me.FoniaText6_1 = New System.Windows.Forms.TextBox()
        Me.FoniaText6_1.Location = New Point(6, 44)
        Me.FoniaText6_1.Name = "FoniaText6_1"
        Me.FoniaText6_1.Size = New Size(120, 20)
        Me.FoniaText6_1.TabIndex = 2
        Me.Sel_mex_6_1 = New System.Windows.Forms.Button()
        Me.Sel_mex_6_1.Location = New Point(132, 44)
        Me.Sel_mex_6_1.Name = "Sel_mex_6_1"
        Me.Sel_mex_6_1.Size = New Size(86, 25)
        Me.Sel_mex_6_1.TabIndex = 3
        Me.Sel_mex_6_1.Text = "Scegli file"
        Me.Button_play6_1 = New System.Windows.Forms.Button()
        Me.Button_play6_1.Location = New Point(224, 44)
        Me.Button_play6_1.Name = "Button_play6_1"
        Me.Button_play6_1.Size = New Size(105, 25)
        Me.Button_play6_1.TabIndex = 4
        Me.Button_play6_1.Text = "Invia/Preleva"
        Me.FoniaText6_2 = New System.Windows.Forms.TextBox()
        Me.FoniaText6_2.Location = New Point(6, 75)
        Me.FoniaText6_2.Name = "FoniaText6_2"
        Me.FoniaText6_2.Size = New Size(120, 20)
        Me.FoniaText6_2.TabIndex = 5
        Me.Sel_mex_6_2 = New System.Windows.Forms.Button()
        Me.Sel_mex_6_2.Location = New Point(132, 75)
        Me.Sel_mex_6_2.Name = "Sel_mex_6_2"
        Me.Sel_mex_6_2.Size = New Size(86, 25)
        Me.Sel_mex_6_2.TabIndex = 6
        Me.Sel_mex_6_2.Text = "Scegli file"
        Me.Button_play6_2 = New System.Windows.Forms.Button()
        Me.Button_play6_2.Location = New Point(224, 75)
        Me.Button_play6_2.Name = "Button_play6_2"
        Me.Button_play6_2.Size = New Size(105, 25)
        Me.Button_play6_2.TabIndex = 7
        Me.Button_play6_2.Text = "Invia/Preleva"
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button21.Location = New Point(6, 106)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New Size(75, 25)
        Me.Button21.TabIndex = 8
        Me.Button21.Text = ""
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button23.Location = New Point(87, 106)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New Size(75, 25)
        Me.Button23.TabIndex = 9
        Me.Button23.Text = ""
        Me.GroupBox6_mex.Controls.Add(Me.SmsText6_1)
        Me.GroupBox6_mex.Controls.Add(Me.SmsText6_2)
        Me.GroupBox6_mex.Controls.Add(Me.FoniaText6_1)
        Me.GroupBox6_mex.Controls.Add(Me.Sel_mex_6_1)
        Me.GroupBox6_mex.Controls.Add(Me.Button_play6_1)
        Me.GroupBox6_mex.Controls.Add(Me.FoniaText6_2)
        Me.GroupBox6_mex.Controls.Add(Me.Sel_mex_6_2)
        Me.GroupBox6_mex.Controls.Add(Me.Button_play6_2)
        Me.GroupBox6_mex.Controls.Add(Me.Button21)
        Me.GroupBox6_mex.Controls.Add(Me.Button23)
        Me.TabPage18.Controls.Add(Me.GroupBox6)
        Me.TabPage18.Controls.Add(Me.GroupBox_RUB_6)
        Me.TabPage18.Controls.Add(Me.GroupBox6_mex)
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.TabIndex = 6
        Me.TabPage19.Text = "Ingresso 7"
        Me.TabPage19.AutoScroll = True
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7.Location = New Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New Size(386, 180)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.Text = "Ingresso 7"
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label300.Location = New Point(6, 18)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New Size(58, 20)
        Me.Label300.TabIndex = 0
        Me.Label300.Text = "Nome"
        Me.TextBox_Et_7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Et_7.Location = New Point(70, 18)
        Me.TextBox_Et_7.Name = "TextBox_Et_7"
        Me.TextBox_Et_7.Size = New Size(120, 20)
        Me.TextBox_Et_7.TabIndex = 1
        Me.Set7 = New System.Windows.Forms.Label()
        Me.Set7.Location = New Point(196, 18)
        Me.Set7.Name = "Set7"
        Me.Set7.Size = New Size(90, 20)
        Me.Set7.TabIndex = 2
        Me.Set7.Text = "Settori"
        Me.SetPar_7 = New System.Windows.Forms.Label()
        Me.SetPar_7.Location = New Point(6, 44)
        Me.SetPar_7.Name = "SetPar_7"
        Me.SetPar_7.Size = New Size(90, 20)
        Me.SetPar_7.TabIndex = 3
        Me.SetPar_7.Text = "SetPar_7"
        Me.Preall_7 = New System.Windows.Forms.ComboBox()
        Me.Preall_7.Location = New Point(102, 44)
        Me.Preall_7.Name = "Preall_7"
        Me.Preall_7.Size = New Size(120, 21)
        Me.Preall_7.TabIndex = 4
        Me.Commutato_7 = New System.Windows.Forms.CheckBox()
        Me.Commutato_7.Location = New Point(6, 71)
        Me.Commutato_7.Name = "Commutato_7"
        Me.Commutato_7.Size = New Size(96, 20)
        Me.Commutato_7.TabIndex = 5
        Me.Commutato_7.Text = "Commutato"
        Me.Bilanciato_7 = New System.Windows.Forms.CheckBox()
        Me.Bilanciato_7.Location = New Point(108, 71)
        Me.Bilanciato_7.Name = "Bilanciato_7"
        Me.Bilanciato_7.Size = New Size(102, 20)
        Me.Bilanciato_7.TabIndex = 6
        Me.Bilanciato_7.Text = "Bilanciato"
        Me.Analogico_7 = New System.Windows.Forms.CheckBox()
        Me.Analogico_7.Location = New Point(216, 71)
        Me.Analogico_7.Name = "Analogico_7"
        Me.Analogico_7.Size = New Size(96, 20)
        Me.Analogico_7.TabIndex = 7
        Me.Analogico_7.Text = "Analogico"
        Me.Settore7_1 = New System.Windows.Forms.CheckBox()
        Me.Settore7_1.Location = New Point(6, 97)
        Me.Settore7_1.Name = "Settore7_1"
        Me.Settore7_1.Size = New Size(89, 20)
        Me.Settore7_1.TabIndex = 8
        Me.Settore7_1.Text = "Settore7_1"
        Me.Settore7_2 = New System.Windows.Forms.CheckBox()
        Me.Settore7_2.Location = New Point(101, 97)
        Me.Settore7_2.Name = "Settore7_2"
        Me.Settore7_2.Size = New Size(89, 20)
        Me.Settore7_2.TabIndex = 9
        Me.Settore7_2.Text = "Settore7_2"
        Me.Settore7_3 = New System.Windows.Forms.CheckBox()
        Me.Settore7_3.Location = New Point(196, 97)
        Me.Settore7_3.Name = "Settore7_3"
        Me.Settore7_3.Size = New Size(89, 20)
        Me.Settore7_3.TabIndex = 10
        Me.Settore7_3.Text = "Settore7_3"
        Me.Settore7_4 = New System.Windows.Forms.CheckBox()
        Me.Settore7_4.Location = New Point(291, 97)
        Me.Settore7_4.Name = "Settore7_4"
        Me.Settore7_4.Size = New Size(89, 20)
        Me.Settore7_4.TabIndex = 11
        Me.Settore7_4.Text = "Settore7_4"
        Me.Sms_7 = New System.Windows.Forms.CheckBox()
        Me.Sms_7.Location = New Point(6, 123)
        Me.Sms_7.Name = "Sms_7"
        Me.Sms_7.Size = New Size(60, 20)
        Me.Sms_7.TabIndex = 12
        Me.Sms_7.Text = "Sms"
        Me.Fonia_7 = New System.Windows.Forms.CheckBox()
        Me.Fonia_7.Location = New Point(72, 123)
        Me.Fonia_7.Name = "Fonia_7"
        Me.Fonia_7.Size = New Size(70, 20)
        Me.Fonia_7.TabIndex = 13
        Me.Fonia_7.Text = "Fonia"
        Me.Uscita1_7 = New System.Windows.Forms.CheckBox()
        Me.Uscita1_7.Location = New Point(148, 123)
        Me.Uscita1_7.Name = "Uscita1_7"
        Me.Uscita1_7.Size = New Size(83, 20)
        Me.Uscita1_7.TabIndex = 14
        Me.Uscita1_7.Text = "Uscita1_7"
        Me.Uscita2_7 = New System.Windows.Forms.CheckBox()
        Me.Uscita2_7.Location = New Point(237, 123)
        Me.Uscita2_7.Name = "Uscita2_7"
        Me.Uscita2_7.Size = New Size(83, 20)
        Me.Uscita2_7.TabIndex = 15
        Me.Uscita2_7.Text = "Uscita2_7"
        Me.BAbil_MEXON_7 = New System.Windows.Forms.Button()
        Me.BAbil_MEXON_7.Location = New Point(6, 149)
        Me.BAbil_MEXON_7.Name = "BAbil_MEXON_7"
        Me.BAbil_MEXON_7.Size = New Size(99, 25)
        Me.BAbil_MEXON_7.TabIndex = 16
        Me.BAbil_MEXON_7.Text = "BAbil_MEXON_7"
        Me.BAbil_MEXOFF_7 = New System.Windows.Forms.Button()
        Me.BAbil_MEXOFF_7.Location = New Point(111, 149)
        Me.BAbil_MEXOFF_7.Name = "BAbil_MEXOFF_7"
        Me.BAbil_MEXOFF_7.Size = New Size(105, 25)
        Me.BAbil_MEXOFF_7.TabIndex = 17
        Me.BAbil_MEXOFF_7.Text = "BAbil_MEXOFF_7"
        Me.BAbil_MEX_ESCL_7 = New System.Windows.Forms.Button()
        Me.BAbil_MEX_ESCL_7.Location = New Point(222, 149)
        Me.BAbil_MEX_ESCL_7.Name = "BAbil_MEX_ESCL_7"
        Me.BAbil_MEX_ESCL_7.Size = New Size(118, 25)
        Me.BAbil_MEX_ESCL_7.TabIndex = 18
        Me.BAbil_MEX_ESCL_7.Text = "BAbil_MEX_ESCL_7"
        Me.GroupBox7.Controls.Add(Me.Label300)
        Me.GroupBox7.Controls.Add(Me.TextBox_Et_7)
        Me.GroupBox7.Controls.Add(Me.Set7)
        Me.GroupBox7.Controls.Add(Me.SetPar_7)
        Me.GroupBox7.Controls.Add(Me.Preall_7)
        Me.GroupBox7.Controls.Add(Me.Commutato_7)
        Me.GroupBox7.Controls.Add(Me.Bilanciato_7)
        Me.GroupBox7.Controls.Add(Me.Analogico_7)
        Me.GroupBox7.Controls.Add(Me.Settore7_1)
        Me.GroupBox7.Controls.Add(Me.Settore7_2)
        Me.GroupBox7.Controls.Add(Me.Settore7_3)
        Me.GroupBox7.Controls.Add(Me.Settore7_4)
        Me.GroupBox7.Controls.Add(Me.Sms_7)
        Me.GroupBox7.Controls.Add(Me.Fonia_7)
        Me.GroupBox7.Controls.Add(Me.Uscita1_7)
        Me.GroupBox7.Controls.Add(Me.Uscita2_7)
        Me.GroupBox7.Controls.Add(Me.BAbil_MEXON_7)
        Me.GroupBox7.Controls.Add(Me.BAbil_MEXOFF_7)
        Me.GroupBox7.Controls.Add(Me.BAbil_MEX_ESCL_7)
        Me.GroupBox_RUB_7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_RUB_7.Location = New Point(398, 6)
        Me.GroupBox_RUB_7.Name = "GroupBox_RUB_7"
        Me.GroupBox_RUB_7.Size = New Size(326, 265)
        Me.GroupBox_RUB_7.TabIndex = 1
        Me.GroupBox_RUB_7.Text = "Rubrica ingresso 7"
        Me.ButtonTEL_7 = New System.Windows.Forms.Button()
        Me.ButtonTEL_7.Location = New Point(6, 18)
        Me.ButtonTEL_7.Name = "ButtonTEL_7"
        Me.ButtonTEL_7.Size = New Size(86, 25)
        Me.ButtonTEL_7.TabIndex = 0
        Me.ButtonTEL_7.Text = "Chiamate"
        Me.ButtonSMS_7 = New System.Windows.Forms.Button()
        Me.ButtonSMS_7.Location = New Point(98, 18)
        Me.ButtonSMS_7.Name = "ButtonSMS_7"
        Me.ButtonSMS_7.Size = New Size(86, 25)
        Me.ButtonSMS_7.TabIndex = 1
        Me.ButtonSMS_7.Text = "Sms"
        Me.Label317 = New System.Windows.Forms.Label()
        Me.Label317.Location = New Point(6, 49)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New Size(58, 20)
        Me.Label317.TabIndex = 2
        Me.Label317.Text = "Dest. 1"
        Me.Telefono1IN_7 = New MTGCComboBox()
        Me.Telefono1IN_7.ColumnNum = 3
        Me.Telefono1IN_7.ColumnWidth = "100; 110; 40"
        Me.Telefono1IN_7.Location = New Point(70, 49)
        Me.Telefono1IN_7.Name = "Telefono1IN_7"
        Me.Telefono1IN_7.Size = New Size(250, 21)
        Me.Telefono1IN_7.TabIndex = 3
        Me.Label318 = New System.Windows.Forms.Label()
        Me.Label318.Location = New Point(6, 76)
        Me.Label318.Name = "Label318"
        Me.Label318.Size = New Size(58, 20)
        Me.Label318.TabIndex = 4
        Me.Label318.Text = "Dest. 2"
        Me.Telefono2IN_7 = New MTGCComboBox()
        Me.Telefono2IN_7.ColumnNum = 3
        Me.Telefono2IN_7.ColumnWidth = "100; 110; 40"
        Me.Telefono2IN_7.Location = New Point(70, 76)
        Me.Telefono2IN_7.Name = "Telefono2IN_7"
        Me.Telefono2IN_7.Size = New Size(250, 21)
        Me.Telefono2IN_7.TabIndex = 5
        Me.Label319 = New System.Windows.Forms.Label()
        Me.Label319.Location = New Point(6, 103)
        Me.Label319.Name = "Label319"
        Me.Label319.Size = New Size(58, 20)
        Me.Label319.TabIndex = 6
        Me.Label319.Text = "Dest. 3"
        Me.Telefono3IN_7 = New MTGCComboBox()
        Me.Telefono3IN_7.ColumnNum = 3
        Me.Telefono3IN_7.ColumnWidth = "100; 110; 40"
        Me.Telefono3IN_7.Location = New Point(70, 103)
        Me.Telefono3IN_7.Name = "Telefono3IN_7"
        Me.Telefono3IN_7.Size = New Size(250, 21)
        Me.Telefono3IN_7.TabIndex = 7
        Me.Label320 = New System.Windows.Forms.Label()
        Me.Label320.Location = New Point(6, 130)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New Size(58, 20)
        Me.Label320.TabIndex = 8
        Me.Label320.Text = "Dest. 4"
        Me.Telefono4IN_7 = New MTGCComboBox()
        Me.Telefono4IN_7.ColumnNum = 3
        Me.Telefono4IN_7.ColumnWidth = "100; 110; 40"
        Me.Telefono4IN_7.Location = New Point(70, 130)
        Me.Telefono4IN_7.Name = "Telefono4IN_7"
        Me.Telefono4IN_7.Size = New Size(250, 21)
        Me.Telefono4IN_7.TabIndex = 9
        Me.Label321 = New System.Windows.Forms.Label()
        Me.Label321.Location = New Point(6, 157)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New Size(58, 20)
        Me.Label321.TabIndex = 10
        Me.Label321.Text = "Dest. 5"
        Me.Telefono5IN_7 = New MTGCComboBox()
        Me.Telefono5IN_7.ColumnNum = 3
        Me.Telefono5IN_7.ColumnWidth = "100; 110; 40"
        Me.Telefono5IN_7.Location = New Point(70, 157)
        Me.Telefono5IN_7.Name = "Telefono5IN_7"
        Me.Telefono5IN_7.Size = New Size(250, 21)
        Me.Telefono5IN_7.TabIndex = 11
        Me.Label322 = New System.Windows.Forms.Label()
        Me.Label322.Location = New Point(6, 184)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New Size(58, 20)
        Me.Label322.TabIndex = 12
        Me.Label322.Text = "Dest. 6"
        Me.Telefono6IN_7 = New MTGCComboBox()
        Me.Telefono6IN_7.ColumnNum = 3
        Me.Telefono6IN_7.ColumnWidth = "100; 110; 40"
        Me.Telefono6IN_7.Location = New Point(70, 184)
        Me.Telefono6IN_7.Name = "Telefono6IN_7"
        Me.Telefono6IN_7.Size = New Size(250, 21)
        Me.Telefono6IN_7.TabIndex = 13
        Me.Label323 = New System.Windows.Forms.Label()
        Me.Label323.Location = New Point(6, 211)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New Size(58, 20)
        Me.Label323.TabIndex = 14
        Me.Label323.Text = "Dest. 7"
        Me.Telefono7IN_7 = New MTGCComboBox()
        Me.Telefono7IN_7.ColumnNum = 3
        Me.Telefono7IN_7.ColumnWidth = "100; 110; 40"
        Me.Telefono7IN_7.Location = New Point(70, 211)
        Me.Telefono7IN_7.Name = "Telefono7IN_7"
        Me.Telefono7IN_7.Size = New Size(250, 21)
        Me.Telefono7IN_7.TabIndex = 15
        Me.Label324 = New System.Windows.Forms.Label()
        Me.Label324.Location = New Point(6, 238)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New Size(58, 20)
        Me.Label324.TabIndex = 16
        Me.Label324.Text = "Dest. 8"
        Me.Telefono8IN_7 = New MTGCComboBox()
        Me.Telefono8IN_7.ColumnNum = 3
        Me.Telefono8IN_7.ColumnWidth = "100; 110; 40"
        Me.Telefono8IN_7.Location = New Point(70, 238)
        Me.Telefono8IN_7.Name = "Telefono8IN_7"
        Me.Telefono8IN_7.Size = New Size(250, 21)
        Me.Telefono8IN_7.TabIndex = 17
        Me.GroupBox_RUB_7.Controls.Add(Me.ButtonTEL_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.ButtonSMS_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.Label317)
        Me.GroupBox_RUB_7.Controls.Add(Me.Telefono1IN_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.Label318)
        Me.GroupBox_RUB_7.Controls.Add(Me.Telefono2IN_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.Label319)
        Me.GroupBox_RUB_7.Controls.Add(Me.Telefono3IN_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.Label320)
        Me.GroupBox_RUB_7.Controls.Add(Me.Telefono4IN_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.Label321)
        Me.GroupBox_RUB_7.Controls.Add(Me.Telefono5IN_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.Label322)
        Me.GroupBox_RUB_7.Controls.Add(Me.Telefono6IN_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.Label323)
        Me.GroupBox_RUB_7.Controls.Add(Me.Telefono7IN_7)
        Me.GroupBox_RUB_7.Controls.Add(Me.Label324)
        Me.GroupBox_RUB_7.Controls.Add(Me.Telefono8IN_7)
        Me.GroupBox7_mex = New System.Windows.Forms.GroupBox()
        Me.GroupBox7_mex.Location = New Point(730, 6)
        Me.GroupBox7_mex.Name = "GroupBox7_mex"
        Me.GroupBox7_mex.Size = New Size(335, 137)
        Me.GroupBox7_mex.TabIndex = 2
        Me.GroupBox7_mex.Text = "Messaggi ingresso 7"
        Me.SmsText7_1 = New System.Windows.Forms.TextBox()
        Me.SmsText7_1.Location = New Point(6, 18)
        Me.SmsText7_1.Name = "SmsText7_1"
        Me.SmsText7_1.Size = New Size(120, 20)
        Me.SmsText7_1.TabIndex = 0
        Me.SmsText7_2 = New System.Windows.Forms.TextBox()
        Me.SmsText7_2.Location = New Point(132, 18)
        Me.SmsText7_2.Name = "SmsText7_2"
        Me.SmsText7_2.Size = New Size(120, 20)
        Me.SmsText7_2.TabIndex = 1
        Me.FoniaText7_1 = New System.Windows.Forms.TextBox()
        Me.FoniaText7_1.Location = New Point(6, 44)
        Me.FoniaText7_1.Name = "FoniaText7_1"
        Me.FoniaText7_1.Size = New Size(120, 20)
        Me.FoniaText7_1.TabIndex = 2
        Me.Sel_mex_7_1 = New System.Windows.Forms.Button()
        Me.Sel_mex_7_1.Location = New Point(132, 44)
        Me.Sel_mex_7_1.Name = "Sel_mex_7_1"
        Me.Sel_mex_7_1.Size = New Size(86, 25)
        Me.Sel_mex_7_1.TabIndex = 3
        Me.Sel_mex_7_1.Text = "Scegli file"
        Me.Button_play7_1 = New System.Windows.Forms.Button()
        Me.Button_play7_1.Location = New Point(224, 44)
        Me.Button_play7_1.Name = "Button_play7_1"
        Me.Button_play7_1.Size = New Size(105, 25)
        Me.Button_play7_1.TabIndex = 4
        Me.Button_play7_1.Text = "Invia/Preleva"
        Me.FoniaText7_2 = New System.Windows.Forms.TextBox()
        Me.FoniaText7_2.Location = New Point(6, 75)
        Me.FoniaText7_2.Name = "FoniaText7_2"
        Me.FoniaText7_2.Size = New Size(120, 20)
        Me.FoniaText7_2.TabIndex = 5
        Me.Sel_mex_7_2 = New System.Windows.Forms.Button()
        Me.Sel_mex_7_2.Location = New Point(132, 75)
        Me.Sel_mex_7_2.Name = "Sel_mex_7_2"
        Me.Sel_mex_7_2.Size = New Size(86, 25)
        Me.Sel_mex_7_2.TabIndex = 6
        Me.Sel_mex_7_2.Text = "Scegli file"
        Me.Button_play7_2 = New System.Windows.Forms.Button()
        Me.Button_play7_2.Location = New Point(224, 75)
        Me.Button_play7_2.Name = "Button_play7_2"
        Me.Button_play7_2.Size = New Size(105, 25)
        Me.Button_play7_2.TabIndex = 7
        Me.Button_play7_2.Text = "Invia/Preleva"
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button25.Location = New Point(6, 106)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New Size(75, 25)
        Me.Button25.TabIndex = 8
        Me.Button25.Text = ""
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button27.Location = New Point(87, 106)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New Size(75, 25)
        Me.Button27.TabIndex = 9
        Me.Button27.Text = ""
        Me.GroupBox7_mex.Controls.Add(Me.SmsText7_1)
        Me.GroupBox7_mex.Controls.Add(Me.SmsText7_2)
        Me.GroupBox7_mex.Controls.Add(Me.FoniaText7_1)
        Me.GroupBox7_mex.Controls.Add(Me.Sel_mex_7_1)
        Me.GroupBox7_mex.Controls.Add(Me.Button_play7_1)
        Me.GroupBox7_mex.Controls.Add(Me.FoniaText7_2)
        Me.GroupBox7_mex.Controls.Add(Me.Sel_mex_7_2)
        Me.GroupBox7_mex.Controls.Add(Me.Button_play7_2)
        Me.GroupBox7_mex.Controls.Add(Me.Button25)
        Me.GroupBox7_mex.Controls.Add(Me.Button27)
        Me.TabPage19.Controls.Add(Me.GroupBox7)
        Me.TabPage19.Controls.Add(Me.GroupBox_RUB_7)
        Me.TabPage19.Controls.Add(Me.GroupBox7_mex)
        Me.TabPage20 = New System.Windows.Forms.TabPage()
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.TabIndex = 7
        Me.TabPage20.Text = "Ingresso 8"
        Me.TabPage20.AutoScroll = True
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8.Location = New Point(6, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New Size(386, 180)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.Text = "Ingresso 8"
        Me.Label309 = New System.Windows.Forms.Label()
        Me.Label309.Location = New Point(6, 18)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New Size(58, 20)
        Me.Label309.TabIndex = 0
        Me.Label309.Text = "Nome"
        Me.TextBox_Et_8 = New System.Windows.Forms.TextBox()
        Me.TextBox_Et_8.Location = New Point(70, 18)
        Me.TextBox_Et_8.Name = "TextBox_Et_8"
        Me.TextBox_Et_8.Size = New Size(120, 20)
        Me.TextBox_Et_8.TabIndex = 1
        Me.Set8 = New System.Windows.Forms.Label()
        Me.Set8.Location = New Point(196, 18)
        Me.Set8.Name = "Set8"
        Me.Set8.Size = New Size(90, 20)
        Me.Set8.TabIndex = 2
        Me.Set8.Text = "Settori"
        Me.SetPar_8 = New System.Windows.Forms.Label()
        Me.SetPar_8.Location = New Point(6, 44)
        Me.SetPar_8.Name = "SetPar_8"
        Me.SetPar_8.Size = New Size(90, 20)
        Me.SetPar_8.TabIndex = 3
        Me.SetPar_8.Text = "SetPar_8"
        Me.Preall_8 = New System.Windows.Forms.ComboBox()
        Me.Preall_8.Location = New Point(102, 44)
        Me.Preall_8.Name = "Preall_8"
        Me.Preall_8.Size = New Size(120, 21)
        Me.Preall_8.TabIndex = 4
        Me.Commutato_8 = New System.Windows.Forms.CheckBox()
        Me.Commutato_8.Location = New Point(6, 71)
        Me.Commutato_8.Name = "Commutato_8"
        Me.Commutato_8.Size = New Size(96, 20)
        Me.Commutato_8.TabIndex = 5
        Me.Commutato_8.Text = "Commutato"
        Me.Bilanciato_8 = New System.Windows.Forms.CheckBox()
        Me.Bilanciato_8.Location = New Point(108, 71)
        Me.Bilanciato_8.Name = "Bilanciato_8"
        Me.Bilanciato_8.Size = New Size(102, 20)
        Me.Bilanciato_8.TabIndex = 6
        Me.Bilanciato_8.Text = "Bilanciato"
        Me.Analogico_8 = New System.Windows.Forms.CheckBox()
        Me.Analogico_8.Location = New Point(216, 71)
        Me.Analogico_8.Name = "Analogico_8"
        Me.Analogico_8.Size = New Size(96, 20)
        Me.Analogico_8.TabIndex = 7
        Me.Analogico_8.Text = "Analogico"
        Me.Settore8_1 = New System.Windows.Forms.CheckBox()
        Me.Settore8_1.Location = New Point(6, 97)
        Me.Settore8_1.Name = "Settore8_1"
        Me.Settore8_1.Size = New Size(89, 20)
        Me.Settore8_1.TabIndex = 8
        Me.Settore8_1.Text = "Settore8_1"
        Me.Settore8_2 = New System.Windows.Forms.CheckBox()
        Me.Settore8_2.Location = New Point(101, 97)
        Me.Settore8_2.Name = "Settore8_2"
        Me.Settore8_2.Size = New Size(89, 20)
        Me.Settore8_2.TabIndex = 9
        Me.Settore8_2.Text = "Settore8_2"
        Me.Settore8_3 = New System.Windows.Forms.CheckBox()
        Me.Settore8_3.Location = New Point(196, 97)
        Me.Settore8_3.Name = "Settore8_3"
        Me.Settore8_3.Size = New Size(89, 20)
        Me.Settore8_3.TabIndex = 10
        Me.Settore8_3.Text = "Settore8_3"
        Me.Settore8_4 = New System.Windows.Forms.CheckBox()
        Me.Settore8_4.Location = New Point(291, 97)
        Me.Settore8_4.Name = "Settore8_4"
        Me.Settore8_4.Size = New Size(89, 20)
        Me.Settore8_4.TabIndex = 11
        Me.Settore8_4.Text = "Settore8_4"
        Me.Sms_8 = New System.Windows.Forms.CheckBox()
        Me.Sms_8.Location = New Point(6, 123)
        Me.Sms_8.Name = "Sms_8"
        Me.Sms_8.Size = New Size(60, 20)
        Me.Sms_8.TabIndex = 12
        Me.Sms_8.Text = "Sms"
        Me.Fonia_8 = New System.Windows.Forms.CheckBox()
        Me.Fonia_8.Location = New Point(72, 123)
        Me.Fonia_8.Name = "Fonia_8"
        Me.Fonia_8.Size = New Size(70, 20)
        Me.Fonia_8.TabIndex = 13
        Me.Fonia_8.Text = "Fonia"
        Me.Uscita1_8 = New System.Windows.Forms.CheckBox()
        Me.Uscita1_8.Location = New Point(148, 123)
        Me.Uscita1_8.Name = "Uscita1_8"
        Me.Uscita1_8.Size = New Size(83, 20)
        Me.Uscita1_8.TabIndex = 14
        Me.Uscita1_8.Text = "Uscita1_8"
        Me.Uscita2_8 = New System.Windows.Forms.CheckBox()
        Me.Uscita2_8.Location = New Point(237, 123)
        Me.Uscita2_8.Name = "Uscita2_8"
        Me.Uscita2_8.Size = New Size(83, 20)
        Me.Uscita2_8.TabIndex = 15
        Me.Uscita2_8.Text = "Uscita2_8"
        Me.BAbil_MEXON_8 = New System.Windows.Forms.Button()
        Me.BAbil_MEXON_8.Location = New Point(6, 149)
        Me.BAbil_MEXON_8.Name = "BAbil_MEXON_8"
        Me.BAbil_MEXON_8.Size = New Size(99, 25)
        Me.BAbil_MEXON_8.TabIndex = 16
        Me.BAbil_MEXON_8.Text = "BAbil_MEXON_8"
        Me.BAbil_MEXOFF_8 = New System.Windows.Forms.Button()
        Me.BAbil_MEXOFF_8.Location = New Point(111, 149)
        Me.BAbil_MEXOFF_8.Name = "BAbil_MEXOFF_8"
        Me.BAbil_MEXOFF_8.Size = New Size(105, 25)
        Me.BAbil_MEXOFF_8.TabIndex = 17
        Me.BAbil_MEXOFF_8.Text = "BAbil_MEXOFF_8"
        Me.BAbil_MEX_ESCL_8 = New System.Windows.Forms.Button()
        Me.BAbil_MEX_ESCL_8.Location = New Point(222, 149)
        Me.BAbil_MEX_ESCL_8.Name = "BAbil_MEX_ESCL_8"
        Me.BAbil_MEX_ESCL_8.Size = New Size(118, 25)
        Me.BAbil_MEX_ESCL_8.TabIndex = 18
        Me.BAbil_MEX_ESCL_8.Text = "BAbil_MEX_ESCL_8"
        Me.GroupBox8.Controls.Add(Me.Label309)
        Me.GroupBox8.Controls.Add(Me.TextBox_Et_8)
        Me.GroupBox8.Controls.Add(Me.Set8)
        Me.GroupBox8.Controls.Add(Me.SetPar_8)
        Me.GroupBox8.Controls.Add(Me.Preall_8)
        Me.GroupBox8.Controls.Add(Me.Commutato_8)
        Me.GroupBox8.Controls.Add(Me.Bilanciato_8)
        Me.GroupBox8.Controls.Add(Me.Analogico_8)
        Me.GroupBox8.Controls.Add(Me.Settore8_1)
        Me.GroupBox8.Controls.Add(Me.Settore8_2)
        Me.GroupBox8.Controls.Add(Me.Settore8_3)
        Me.GroupBox8.Controls.Add(Me.Settore8_4)
        Me.GroupBox8.Controls.Add(Me.Sms_8)
        Me.GroupBox8.Controls.Add(Me.Fonia_8)
        Me.GroupBox8.Controls.Add(Me.Uscita1_8)
        Me.GroupBox8.Controls.Add(Me.Uscita2_8)
        Me.GroupBox8.Controls.Add(Me.BAbil_MEXON_8)
        Me.GroupBox8.Controls.Add(Me.BAbil_MEXOFF_8)
        Me.GroupBox8.Controls.Add(Me.BAbil_MEX_ESCL_8)
        Me.GroupBox_RUB_8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_RUB_8.Location = New Point(398, 6)
        Me.GroupBox_RUB_8.Name = "GroupBox_RUB_8"
        Me.GroupBox_RUB_8.Size = New Size(326, 265)
        Me.GroupBox_RUB_8.TabIndex = 1
        Me.GroupBox_RUB_8.Text = "Rubrica ingresso 8"
        Me.ButtonTEL_8 = New System.Windows.Forms.Button()
        Me.ButtonTEL_8.Location = New Point(6, 18)
        Me.ButtonTEL_8.Name = "ButtonTEL_8"
        Me.ButtonTEL_8.Size = New Size(86, 25)
        Me.ButtonTEL_8.TabIndex = 0
        Me.ButtonTEL_8.Text = "Chiamate"
        Me.ButtonSMS_8 = New System.Windows.Forms.Button()
        Me.ButtonSMS_8.Location = New Point(98, 18)
        Me.ButtonSMS_8.Name = "ButtonSMS_8"
        Me.ButtonSMS_8.Size = New Size(86, 25)
        Me.ButtonSMS_8.TabIndex = 1
        Me.ButtonSMS_8.Text = "Sms"
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label301.Location = New Point(6, 49)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New Size(58, 20)
        Me.Label301.TabIndex = 2
        Me.Label301.Text = "Dest. 1"
        Me.Telefono1IN_8 = New MTGCComboBox()
        Me.Telefono1IN_8.ColumnNum = 3
        Me.Telefono1IN_8.ColumnWidth = "100; 110; 40"
        Me.Telefono1IN_8.Location = New Point(70, 49)
        Me.Telefono1IN_8.Name = "Telefono1IN_8"
        Me.Telefono1IN_8.Size = New Size(250, 21)
        Me.Telefono1IN_8.TabIndex = 3
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label302.Location = New Point(6, 76)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New Size(58, 20)
        Me.Label302.TabIndex = 4
        Me.Label302.Text = "Dest. 2"
        Me.Telefono2IN_8 = New MTGCComboBox()
        Me.Telefono2IN_8.ColumnNum = 3
        Me.Telefono2IN_8.ColumnWidth = "100; 110; 40"
        Me.Telefono2IN_8.Location = New Point(70, 76)
        Me.Telefono2IN_8.Name = "Telefono2IN_8"
        Me.Telefono2IN_8.Size = New Size(250, 21)
        Me.Telefono2IN_8.TabIndex = 5
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label303.Location = New Point(6, 103)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New Size(58, 20)
        Me.Label303.TabIndex = 6
        Me.Label303.Text = "Dest. 3"
        Me.Telefono3IN_8 = New MTGCComboBox()
        Me.Telefono3IN_8.ColumnNum = 3
        Me.Telefono3IN_8.ColumnWidth = "100; 110; 40"
        Me.Telefono3IN_8.Location = New Point(70, 103)
        Me.Telefono3IN_8.Name = "Telefono3IN_8"
        Me.Telefono3IN_8.Size = New Size(250, 21)
        Me.Telefono3IN_8.TabIndex = 7
        Me.Label304 = New System.Windows.Forms.Label()
        Me.Label304.Location = New Point(6, 130)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New Size(58, 20)
        Me.Label304.TabIndex = 8
        Me.Label304.Text = "Dest. 4"
        Me.Telefono4IN_8 = New MTGCComboBox()
        Me.Telefono4IN_8.ColumnNum = 3
        Me.Telefono4IN_8.ColumnWidth = "100; 110; 40"
        Me.Telefono4IN_8.Location = New Point(70, 130)
        Me.Telefono4IN_8.Name = "Telefono4IN_8"
        Me.Telefono4IN_8.Size = New Size(250, 21)
        Me.Telefono4IN_8.TabIndex = 9
        Me.Label305 = New System.Windows.Forms.Label()
        Me.Label305.Location = New Point(6, 157)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New Size(58, 20)
        Me.Label305.TabIndex = 10
        Me.Label305.Text = "Dest. 5"
        Me.Telefono5IN_8 = New MTGCComboBox()
        Me.Telefono5IN_8.ColumnNum = 3
        Me.Telefono5IN_8.ColumnWidth = "100; 110; 40"
        Me.Telefono5IN_8.Location = New Point(70, 157)
        Me.Telefono5IN_8.Name = "Telefono5IN_8"
        Me.Telefono5IN_8.Size = New Size(250, 21)
        Me.Telefono5IN_8.TabIndex = 11
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label306.Location = New Point(6, 184)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New Size(58, 20)
        Me.Label306.TabIndex = 12
        Me.Label306.Text = "Dest. 6"
        Me.Telefono6IN_8 = New MTGCComboBox()
        Me.Telefono6IN_8.ColumnNum = 3
        Me.Telefono6IN_8.ColumnWidth = "100; 110; 40"
        Me.Telefono6IN_8.Location = New Point(70, 184)
        Me.Telefono6IN_8.Name = "Telefono6IN_8"
        Me.Telefono6IN_8.Size = New Size(250, 21)
        Me.Telefono6IN_8.TabIndex = 13
        Me.Label307 = New System.Windows.Forms.Label()
        Me.Label307.Location = New Point(6, 211)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New Size(58, 20)
        Me.Label307.TabIndex = 14
        Me.Label307.Text = "Dest. 7"
        Me.Telefono7IN_8 = New MTGCComboBox()
        Me.Telefono7IN_8.ColumnNum = 3
        Me.Telefono7IN_8.ColumnWidth = "100; 110; 40"
        Me.Telefono7IN_8.Location = New Point(70, 211)
        Me.Telefono7IN_8.Name = "Telefono7IN_8"
        Me.Telefono7IN_8.Size = New Size(250, 21)
        Me.Telefono7IN_8.TabIndex = 15
        Me.Label308 = New System.Windows.Forms.Label()
        Me.Label308.Location = New Point(6, 238)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New Size(58, 20)
        Me.Label308.TabIndex = 16
        Me.Label308.Text = "Dest. 8"
        Me.Telefono8IN_8 = New MTGCComboBox()
        Me.Telefono8IN_8.ColumnNum = 3
        Me.Telefono8IN_8.ColumnWidth = "100; 110; 40"
        Me.Telefono8IN_8.Location = New Point(70, 238)
        Me.Telefono8IN_8.Name = "Telefono8IN_8"
        Me.Telefono8IN_8.Size = New Size(250, 21)
        Me.Telefono8IN_8.TabIndex = 17
        Me.GroupBox_RUB_8.Controls.Add(Me.ButtonTEL_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.ButtonSMS_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.Label301)
        Me.GroupBox_RUB_8.Controls.Add(Me.Telefono1IN_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.Label302)
        Me.GroupBox_RUB_8.Controls.Add(Me.Telefono2IN_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.Label303)
        Me.GroupBox_RUB_8.Controls.Add(Me.Telefono3IN_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.Label304)
        Me.GroupBox_RUB_8.Controls.Add(Me.Telefono4IN_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.Label305)
        Me.GroupBox_RUB_8.Controls.Add(Me.Telefono5IN_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.Label306)
        Me.GroupBox_RUB_8.Controls.Add(Me.Telefono6IN_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.Label307)
        Me.GroupBox_RUB_8.Controls.Add(Me.Telefono7IN_8)
        Me.GroupBox_RUB_8.Controls.Add(Me.Label308)
        Me.GroupBox_RUB_8.Controls.Add(Me.Telefono8IN_8)
        Me.GroupBox8_mex = New System.Windows.Forms.GroupBox()
        Me.GroupBox8_mex.Location = New Point(730, 6)
        Me.GroupBox8_mex.Name = "GroupBox8_mex"
        Me.GroupBox8_mex.Size = New Size(335, 137)
        Me.GroupBox8_mex.TabIndex = 2
        Me.GroupBox8_mex.Text = "Messaggi ingresso 8"
        Me.SmsText8_1 = New System.Windows.Forms.TextBox()
        Me.SmsText8_1.Location = New Point(6, 18)
        Me.SmsText8_1.Name = "SmsText8_1"
        Me.SmsText8_1.Size = New Size(120, 20)
        Me.SmsText8_1.TabIndex = 0
        Me.SmsText8_2 = New System.Windows.Forms.TextBox()
        Me.SmsText8_2.Location = New Point(132, 18)
        Me.SmsText8_2.Name = "SmsText8_2"
        Me.SmsText8_2.Size = New Size(120, 20)
        Me.SmsText8_2.TabIndex = 1
        Me.FoniaText8_1 = New System.Windows.Forms.TextBox()
        Me.FoniaText8_1.Location = New Point(6, 44)
        Me.FoniaText8_1.Name = "FoniaText8_1"
        Me.FoniaText8_1.Size = New Size(120, 20)
        Me.FoniaText8_1.TabIndex = 2
        Me.Sel_mex_8_1 = New System.Windows.Forms.Button()
        Me.Sel_mex_8_1.Location = New Point(132, 44)
        Me.Sel_mex_8_1.Name = "Sel_mex_8_1"
        Me.Sel_mex_8_1.Size = New Size(86, 25)
        Me.Sel_mex_8_1.TabIndex = 3
        Me.Sel_mex_8_1.Text = "Scegli file"
        Me.Button_play8_1 = New System.Windows.Forms.Button()
        Me.Button_play8_1.Location = New Point(224, 44)
        Me.Button_play8_1.Name = "Button_play8_1"
        Me.Button_play8_1.Size = New Size(105, 25)
        Me.Button_play8_1.TabIndex = 4
        Me.Button_play8_1.Text = "Invia/Preleva"
        Me.FoniaText8_2 = New System.Windows.Forms.TextBox()
        Me.FoniaText8_2.Location = New Point(6, 75)
        Me.FoniaText8_2.Name = "FoniaText8_2"
        Me.FoniaText8_2.Size = New Size(120, 20)
        Me.FoniaText8_2.TabIndex = 5
        Me.Sel_mex_8_2 = New System.Windows.Forms.Button()
        Me.Sel_mex_8_2.Location = New Point(132, 75)
        Me.Sel_mex_8_2.Name = "Sel_mex_8_2"
        Me.Sel_mex_8_2.Size = New Size(86, 25)
        Me.Sel_mex_8_2.TabIndex = 6
        Me.Sel_mex_8_2.Text = "Scegli file"
        Me.Button_play8_2 = New System.Windows.Forms.Button()
        Me.Button_play8_2.Location = New Point(224, 75)
        Me.Button_play8_2.Name = "Button_play8_2"
        Me.Button_play8_2.Size = New Size(105, 25)
        Me.Button_play8_2.TabIndex = 7
        Me.Button_play8_2.Text = "Invia/Preleva"
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button29.Location = New Point(6, 106)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New Size(75, 25)
        Me.Button29.TabIndex = 8
        Me.Button29.Text = ""
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button31.Location = New Point(87, 106)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New Size(75, 25)
        Me.Button31.TabIndex = 9
        Me.Button31.Text = ""
        Me.GroupBox8_mex.Controls.Add(Me.SmsText8_1)
        Me.GroupBox8_mex.Controls.Add(Me.SmsText8_2)
        Me.GroupBox8_mex.Controls.Add(Me.FoniaText8_1)
        Me.GroupBox8_mex.Controls.Add(Me.Sel_mex_8_1)
        Me.GroupBox8_mex.Controls.Add(Me.Button_play8_1)
        Me.GroupBox8_mex.Controls.Add(Me.FoniaText8_2)
        Me.GroupBox8_mex.Controls.Add(Me.Sel_mex_8_2)
        Me.GroupBox8_mex.Controls.Add(Me.Button_play8_2)
        Me.GroupBox8_mex.Controls.Add(Me.Button29)
        Me.GroupBox8_mex.Controls.Add(Me.Button31)
        Me.TabPage20.Controls.Add(Me.GroupBox8)
        Me.TabPage20.Controls.Add(Me.GroupBox_RUB_8)
        Me.TabPage20.Controls.Add(Me.GroupBox8_mex)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage17)
        Me.TabControl1.Controls.Add(Me.TabPage18)
        Me.TabControl1.Controls.Add(Me.TabPage19)
        Me.TabControl1.Controls.Add(Me.TabPage20)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Location = New Point(6, 315)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New Size(45, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Voce"
        Me.Rec = New System.Windows.Forms.Button()
        Me.Rec.Location = New Point(57, 315)
        Me.Rec.Name = "Rec"
        Me.Rec.Size = New Size(75, 25)
        Me.Rec.TabIndex = 2
        Me.Rec.Text = "REC"
        Me.Play = New System.Windows.Forms.Button()
        Me.Play.Location = New Point(138, 315)
        Me.Play.Name = "Play"
        Me.Play.Size = New Size(75, 25)
        Me.Play.TabIndex = 3
        Me.Play.Text = "PLAY"
        Me.buttonstatrecording = New System.Windows.Forms.Button()
        Me.buttonstatrecording.Location = New Point(219, 315)
        Me.buttonstatrecording.Name = "buttonstatrecording"
        Me.buttonstatrecording.Size = New Size(138, 25)
        Me.buttonstatrecording.TabIndex = 4
        Me.buttonstatrecording.Text = "Registra"
        Me.TextTimer_mex = New System.Windows.Forms.TextBox()
        Me.TextTimer_mex.Location = New Point(363, 315)
        Me.TextTimer_mex.Name = "TextTimer_mex"
        Me.TextTimer_mex.Size = New Size(120, 20)
        Me.TextTimer_mex.TabIndex = 5
        Me.Sel_mex_9 = New System.Windows.Forms.Button()
        Me.Sel_mex_9.Location = New Point(489, 315)
        Me.Sel_mex_9.Name = "Sel_mex_9"
        Me.Sel_mex_9.Size = New Size(75, 25)
        Me.Sel_mex_9.TabIndex = 6
        Me.Sel_mex_9.Text = "Scegli"
        Me.Ultimo_fonia = New System.Windows.Forms.TextBox()
        Me.Ultimo_fonia.Location = New Point(570, 315)
        Me.Ultimo_fonia.Name = "Ultimo_fonia"
        Me.Ultimo_fonia.Size = New Size(120, 20)
        Me.Ultimo_fonia.TabIndex = 7
        Me.Barra_fonia = New System.Windows.Forms.ProgressBar()
        Me.Barra_fonia.Location = New Point(696, 315)
        Me.Barra_fonia.Name = "Barra_fonia"
        Me.Barra_fonia.Size = New Size(150, 20)
        Me.Barra_fonia.TabIndex = 8
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1.Location = New Point(852, 315)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New Size(32, 32)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2.Location = New Point(890, 315)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New Size(32, 32)
        Me.PictureBox2.TabIndex = 10
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label62.Location = New Point(6, 353)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New Size(52, 20)
        Me.Label62.TabIndex = 11
        Me.Label62.Text = "Durata"
        Me.Durata_mex = New System.Windows.Forms.ComboBox()
        Me.Durata_mex.Items.AddRange(New Object() {"10", "15", "20", "25", "30", "35", "40", "45", "50", "55"})
        Me.Durata_mex.Location = New Point(64, 353)
        Me.Durata_mex.Name = "Durata_mex"
        Me.Durata_mex.Size = New Size(120, 21)
        Me.Durata_mex.TabIndex = 12
        Me.Text_durata_mex = New System.Windows.Forms.TextBox()
        Me.Text_durata_mex.Location = New Point(190, 353)
        Me.Text_durata_mex.Name = "Text_durata_mex"
        Me.Text_durata_mex.Size = New Size(120, 20)
        Me.Text_durata_mex.TabIndex = 13
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label63.Location = New Point(316, 353)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New Size(52, 20)
        Me.Label63.TabIndex = 14
        Me.Label63.Text = "Cicli"
        Me.Ciclo_mex = New System.Windows.Forms.ComboBox()
        Me.Ciclo_mex.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.Ciclo_mex.Location = New Point(374, 353)
        Me.Ciclo_mex.Name = "Ciclo_mex"
        Me.Ciclo_mex.Size = New Size(120, 21)
        Me.Ciclo_mex.TabIndex = 15
        Me.Text_ciclo_mex = New System.Windows.Forms.TextBox()
        Me.Text_ciclo_mex.Location = New Point(500, 353)
        Me.Text_ciclo_mex.Name = "Text_ciclo_mex"
        Me.Text_ciclo_mex.Size = New Size(120, 20)
        Me.Text_ciclo_mex.TabIndex = 16
        Me.TabPage1.Controls.Add(Me.TabControl1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Rec)
        Me.TabPage1.Controls.Add(Me.Play)
        Me.TabPage1.Controls.Add(Me.buttonstatrecording)
        Me.TabPage1.Controls.Add(Me.TextTimer_mex)
        Me.TabPage1.Controls.Add(Me.Sel_mex_9)
        Me.TabPage1.Controls.Add(Me.Ultimo_fonia)
        Me.TabPage1.Controls.Add(Me.Barra_fonia)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Durata_mex)
        Me.TabPage1.Controls.Add(Me.Text_durata_mex)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.Ciclo_mex)
        Me.TabPage1.Controls.Add(Me.Text_ciclo_mex)
    End Sub

End Class
