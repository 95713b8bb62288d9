Public Class Form_Citofonia

    ' Opened by the menu's Citotel (PABX_GSM = "GSMVOX") and Pabx ("PABXVOX") buttons: shows which device it is for.
    Private Sub Form_Citofonia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If PABX_GSM = "PABXVOX" Then
            Label_Apparato.Text = "Pabx Vox"
        Else
            Label_Apparato.Text = "Gsm Vox (Citotel)"
        End If
        Me.Text = Label_Apparato.Text
    End Sub

End Class
