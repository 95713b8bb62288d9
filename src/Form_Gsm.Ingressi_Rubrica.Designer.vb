Partial Class Form_Gsm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label254 As System.Windows.Forms.Label
    Friend WithEvents Label255 As System.Windows.Forms.Label
    Friend WithEvents Label256 As System.Windows.Forms.Label
    Friend WithEvents Label257 As System.Windows.Forms.Label
    Friend WithEvents Label258 As System.Windows.Forms.Label
    Friend WithEvents Label259 As System.Windows.Forms.Label
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonTEL_8 As System.Windows.Forms.Button
    Friend WithEvents ButtonSMS_8 As System.Windows.Forms.Button
    Friend WithEvents BAbil_MEXOFF_8 As System.Windows.Forms.Button
    Friend WithEvents BAbil_MEXON_8 As System.Windows.Forms.Button
    Friend WithEvents SetPar_8 As System.Windows.Forms.Label
    Friend WithEvents Set8 As System.Windows.Forms.Label
    Friend WithEvents Preall_8 As System.Windows.Forms.ComboBox
    Friend WithEvents Uscita2_8 As System.Windows.Forms.CheckBox
    Friend WithEvents Uscita1_8 As System.Windows.Forms.CheckBox
    Friend WithEvents Analogico_8 As System.Windows.Forms.CheckBox
    Friend WithEvents Bilanciato_8 As System.Windows.Forms.CheckBox
    Friend WithEvents Commutato_8 As System.Windows.Forms.CheckBox
    Friend WithEvents Telefono8IN_8 As MTGCComboBox
    Friend WithEvents Telefono4IN_8 As MTGCComboBox
    Friend WithEvents Telefono7IN_8 As MTGCComboBox
    Friend WithEvents Telefono6IN_8 As MTGCComboBox
    Friend WithEvents Telefono3IN_8 As MTGCComboBox
    Friend WithEvents Telefono2IN_8 As MTGCComboBox
    Friend WithEvents Telefono5IN_8 As MTGCComboBox
    Friend WithEvents Telefono1IN_8 As MTGCComboBox
    Friend WithEvents Settore8_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Sms_8 As System.Windows.Forms.CheckBox
    Friend WithEvents Fonia_8 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonTEL_6 As System.Windows.Forms.Button
    Friend WithEvents ButtonSMS_6 As System.Windows.Forms.Button
    Friend WithEvents BAbil_MEXOFF_6 As System.Windows.Forms.Button
    Friend WithEvents BAbil_MEXON_6 As System.Windows.Forms.Button
    Friend WithEvents SetPar_6 As System.Windows.Forms.Label
    Friend WithEvents Set6 As System.Windows.Forms.Label
    Friend WithEvents Preall_6 As System.Windows.Forms.ComboBox
    Friend WithEvents Uscita2_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Uscita1_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Analogico_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Bilanciato_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Commutato_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Telefono8IN_6 As MTGCComboBox
    Friend WithEvents Telefono4IN_6 As MTGCComboBox
    Friend WithEvents Telefono7IN_6 As MTGCComboBox
    Friend WithEvents Telefono6IN_6 As MTGCComboBox
    Friend WithEvents Telefono3IN_6 As MTGCComboBox
    Friend WithEvents Telefono2IN_6 As MTGCComboBox
    Friend WithEvents Telefono5IN_6 As MTGCComboBox
    Friend WithEvents Telefono1IN_6 As MTGCComboBox
    Friend WithEvents Settore6_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Sms_6 As System.Windows.Forms.CheckBox
    Friend WithEvents Fonia_6 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_profili_database As System.Windows.Forms.GroupBox

    Friend WithEvents Etichetta_profilo_accessi As System.Windows.Forms.TextBox

    Friend WithEvents Domenica_accessi_uscita As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Giovedi_accessi_entrata As System.Windows.Forms.MaskedTextBox
End Class
