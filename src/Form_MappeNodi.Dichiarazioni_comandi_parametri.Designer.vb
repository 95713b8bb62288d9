Partial Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    Friend WithEvents Immag_messaggio As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_RS_232 As System.Windows.Forms.Timer
    Friend WithEvents Nodo_BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DatiDataSet As WelneRen.DatiDataSet
    Friend WithEvents NodoTableAdapter As WelneRen.DatiDataSetTableAdapters.NodoTableAdapter
    Friend WithEvents Master_sede_2 As System.Windows.Forms.Button
    Friend WithEvents Label_master_2 As System.Windows.Forms.Label
    Friend WithEvents Timer_messaggio As System.Windows.Forms.Timer

    Friend WithEvents Esci As System.Windows.Forms.Button
    Friend WithEvents Periferiche_BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PerifericheTableAdapter As WelneRen.DatiDataSetTableAdapters.PerifericheTableAdapter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Messaggio As System.Windows.Forms.Label
    Friend WithEvents Immagine_nodo As System.Windows.Forms.PictureBox
    Friend WithEvents Label_ID_nodo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel_allarmi As System.Windows.Forms.Panel
    Friend WithEvents Panel_comandi As System.Windows.Forms.Panel
    Friend WithEvents Button_Clona As System.Windows.Forms.Button
    Friend WithEvents Button_Elimina As System.Windows.Forms.Button
    Friend WithEvents Button_Aggiorna As System.Windows.Forms.Button
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents Sedi_BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SediTableAdapter As WelneRen.DatiDataSetTableAdapters.SediTableAdapter
    Friend WithEvents Label_nodo As System.Windows.Forms.Label

    Friend WithEvents LineaVER As System.Windows.Forms.Panel
    Friend WithEvents LineaOR As System.Windows.Forms.Panel
    Friend WithEvents Azioni_BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AzioneTableAdapter As WelneRen.DatiDataSetTableAdapters.AzioneTableAdapter
    Friend WithEvents Nodi_abilitati As MTGCComboBox
    Friend WithEvents Testo_allarme_tipo As System.Windows.Forms.Label
    Friend WithEvents Testo_allarme_nodo As System.Windows.Forms.Label
    Friend WithEvents Button_esci_parametri As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Nodo_etichetta As System.Windows.Forms.TextBox
    Friend WithEvents Button_out2 As System.Windows.Forms.Button
    Friend WithEvents Button_out1 As System.Windows.Forms.Button
    Friend WithEvents All_Button4 As System.Windows.Forms.Button
    Friend WithEvents All_Button3 As System.Windows.Forms.Button
    Friend WithEvents Button_ID_Nodo As System.Windows.Forms.Button
    Friend WithEvents All_Button2 As System.Windows.Forms.Button
    Friend WithEvents All_Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox_ID_Nodo As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents All_Text4 As TextBox
    Friend WithEvents All_Text3 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Usc_Text2 As TextBox
    Friend WithEvents Usc_Text1 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents All_Text2 As TextBox
    Friend WithEvents All_Text1 As TextBox
    Friend WithEvents Button_azzera_Archivi As Button
    Friend WithEvents Data As MaskedTextBox
    Friend WithEvents Button_disabilita_profilo As Button
    Friend WithEvents Button_scrivi_cardservice As Button
    Friend WithEvents Ora As MaskedTextBox
End Class
