Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

#Region " Box E/U FONIA SMS "

    ''' <summary>
    ''' Leave is raised when focus moves out of the group box, not on each edit, so everything
    ''' changed inside the box is saved in one call once focus goes elsewhere.
    ''' </summary>
    Private Sub GroupBox_RUB_6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_RUB_6.Leave
        ' Contact 6 reads UtentiSMS(5), because the array is indexed from zero. Only True gives
        ' SMS. An element that was never set is False, so the contact saves as FONIA.
        If UtentiSMS(5) = True Then
            ' These calls pass "SMS" and "FONIA" in upper case, while Campi_Tel_Sms receives "Sms"
            ' and "Fonia". Keep each routine's spelling as it stands rather than unifying them.
            Salva_Database_Ingressi(6, "SMS")
        Else
            ' Any value other than exactly True lands here, so contact 6 is saved as FONIA unless
            ' UtentiSMS(5) holds True. The 6 passed is the 1-based contact number, one more than
            ' the array index read above.
            Salva_Database_Ingressi(6, "FONIA")
        End If
    End Sub


    ''' <summary>
    ''' Contact 7 is saved when focus leaves GroupBox_RUB_7. A value typed inside the box is not
    ''' stored until the user moves to a control outside it.
    ''' </summary>
    Private Sub GroupBox_RUB_7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_RUB_7.Leave
        ' Index 6 is contact 7 minus one, the same offset the contact 6 handler uses. The index
        ' here and the number passed below must change together.
        If UtentiSMS(6) = True Then
            ' Passing 7 while reading index 6 keeps the stored contact and its SMS/FONIA choice
            ' aligned. Changing only one of the two numbers would store one contact's choice under
            ' another contact.
            Salva_Database_Ingressi(7, "SMS")
        Else
            ' Reached when UtentiSMS(6) is False or was never assigned, so FONIA is the fallback
            ' type for contact 7.
            Salva_Database_Ingressi(7, "FONIA")
        End If
    End Sub

    ''' <summary>
    ''' Handler for contact 8. Its Handles clause binds it to GroupBox_RUB_8, and it has the same
    ''' form as the contact 6 and 7 handlers.
    ''' </summary>
    Private Sub GroupBox_RUB_8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_RUB_8.Leave
        ' Reads index 7, so UtentiSMS needs at least eight elements for this handler to run
        ' without an IndexOutOfRangeException.
        If UtentiSMS(7) = True Then
            ' Contact 8 is saved with the upper-case "SMS" string, the spelling shared by every
            ' Salva_Database_Ingressi call in this file.
            Salva_Database_Ingressi(8, "SMS")
        Else
            ' As for contacts 6 and 7, FONIA is the result whenever UtentiSMS(7) is not True.
            Salva_Database_Ingressi(8, "FONIA")
        End If
    End Sub

    ' SALVA DATA IN USCITA 
    ' Uscita 1
    Private Sub GroupBox11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox11.Leave
        ' The output number is 1-based and follows the group boxes: GroupBox11 is output 1 and
        ' GroupBox12 is output 2.
        Salva_Database_Out(1)
    End Sub
    ' Uscita 2
    Private Sub GroupBox12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox12.Leave
        ' The 2 passed here, not the control that raised the event, tells Salva_Database_Out which
        ' output to store.
        Salva_Database_Out(2)
    End Sub

    ' UscitA 3
    Private Sub GroupBox13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_OUT3.Leave
        ' The Handles clause ties this handler to GroupBox_OUT3, not to a control named
        ' GroupBox13. Renaming the control means editing the Handles clause; the method name has
        ' no effect.
        Salva_Database_Out(3)
    End Sub
    ' UscitA 4
    Private Sub GroupBox14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_OUT4.Leave
        ' Also tied by its Handles clause to GroupBox_OUT4, whatever the method is called.
        Salva_Database_Out(4)
    End Sub


    ' RUBRICA 1
    Private Sub BAbil_MEX_ESCL_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEX_ESCL_1.Click
        ' In this region the first argument is always the 1-based contact number, 1 to 8. ESCLUDI,
        ' ON and OFF are separate actions on the same contact.
        Modifica_Campi_Ingressi(1, "ESCLUDI")
    End Sub

    ''' <summary>
    ''' ON for contact 1 is sent as its own request. The ON, OFF and ESCLUDI buttons each pass a
    ''' different action, and none of them calls another.
    ''' </summary>
    Private Sub BAbil_MEXON_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXON_1.Click
        ' The action strings are the only thing that tells these requests apart, so "ON" must stay
        ' in step with the values Modifica_Campi_Ingressi tests for.
        Modifica_Campi_Ingressi(1, "ON")
    End Sub


    ''' <summary>
    ''' OFF uses the same routine and contact number as ON; only the action string differs.
    ''' </summary>
    Private Sub BAbil_MEXOFF_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXOFF_1.Click
        ' Contact 1, action OFF. Clicking ON and then OFF sends two separate requests, in that
        ' order.
        Modifica_Campi_Ingressi(1, "OFF")
    End Sub

    ''' <summary>
    ''' Fonia_1 and Sms_1 pass identical arguments, and the sender is not forwarded, so the called
    ''' routine cannot tell which of the two controls raised the event.
    ''' </summary>
    Private Sub Fonia_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fonia_1.CheckedChanged
        ' CheckedChanged is raised for the control that gains the check, for the one that loses
        ' it, and when Checked is set from code. Switching between Fonia and Sms can therefore
        ' call this more than once, so the routine has to work from the current state of the
        ' controls rather than count calls.
        Modifica_Campi_Ingressi(1, "TIPOMEX")
    End Sub

    ''' <summary>
    ''' Same call as Fonia_1. A switch of message type for contact 1 can run both handlers, and each
    ''' sends TIPOMEX for contact 1.
    ''' </summary>
    Private Sub Sms_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_1.CheckedChanged
        Modifica_Campi_Ingressi(1, "TIPOMEX")
    End Sub

    ''' <summary>
    ''' In the output check box names, the digit after the underscore is the contact: Uscita1_1
    ''' passes 1 and Uscita1_2 passes 2.
    ''' </summary>
    Private Sub Uscita1_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita1_1.CheckedChanged
        ' The output check boxes share the TIPOMEX action with Fonia and Sms. Any change to how
        ' TIPOMEX is handled affects all four of these controls for the contact.
        Modifica_Campi_Ingressi(1, "TIPOMEX")
    End Sub

    ''' <summary>
    ''' Uscita2_1 also passes contact 1. The digit before the underscore tells the two output boxes
    ''' of a contact apart, but that digit is not passed on.
    ''' </summary>
    Private Sub Uscita2_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita2_1.CheckedChanged
        Modifica_Campi_Ingressi(1, "TIPOMEX")
    End Sub

    ''' <summary>
    ''' Commutato_1 is the first of three input-type handlers for contact 1. Together they pass
    ''' INGRESSO-COM, INGRESSO-BIL and INGRESSO-ANA.
    ''' </summary>
    Private Sub Commutato_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commutato_1.CheckedChanged
        ' Unlike the message type, each input type passes its own action string, so Commutato,
        ' Bilanciato and Analogico arrive as three distinct requests.
        Modifica_Campi_Ingressi(1, "INGRESSO-COM")
    End Sub

    ''' <summary>
    ''' The three input-type strings share the INGRESSO- prefix and differ only in their last three
    ''' letters, so a test on the prefix alone would not separate them.
    ''' </summary>
    Private Sub Bilanciato_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanciato_1.CheckedChanged
        Modifica_Campi_Ingressi(1, "INGRESSO-BIL")
    End Sub

    ''' <summary>
    ''' Moving contact 1 from one input type to another can raise the handler of both the old and
    ''' the new control, which sends two different INGRESSO- actions in turn.
    ''' </summary>
    Private Sub Analogico_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analogico_1.CheckedChanged
        Modifica_Campi_Ingressi(1, "INGRESSO-ANA")
    End Sub


    ''' <summary>
    ''' The sector box names order their digits the other way round from the output boxes. In
    ''' Settore1_1 the first digit is the contact and the second is the sector, 1 to 4.
    ''' </summary>
    Private Sub Settore1_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore1_1.CheckedChanged
        ' All four sector boxes of a contact pass the same SETTORE action without saying which box
        ' changed, so the sectors have to be read together.
        Modifica_Campi_Ingressi(1, "SETTORE")
    End Sub

    ''' <summary>
    ''' Sector 2 of contact 1. The sector digit in the name is not passed; only contact 1 reaches
    ''' the routine.
    ''' </summary>
    Private Sub Settore1_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore1_2.CheckedChanged
        Modifica_Campi_Ingressi(1, "SETTORE")
    End Sub

    ''' <summary>
    ''' Sector 3 of contact 1, with the same call as the other three sector boxes.
    ''' </summary>
    Private Sub Settore1_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore1_3.CheckedChanged
        Modifica_Campi_Ingressi(1, "SETTORE")
    End Sub

    ''' <summary>
    ''' Sector 4, the last sector box of contact 1.
    ''' </summary>
    Private Sub Settore1_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore1_4.CheckedChanged
        Modifica_Campi_Ingressi(1, "SETTORE")
    End Sub

    ' RUBRICA 2
    Private Sub BAbil_MEX_ESCL_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEX_ESCL_2.Click
        ' Contact 2 repeats the wiring of contact 1 with 2 as the number, and the same pattern
        ' runs through contact 8. A control added for one contact needs a matching handler on the
        ' other seven.
        Modifica_Campi_Ingressi(2, "ESCLUDI")
    End Sub

    ''' <summary>
    ''' ON for contact 2. Apart from the number, this handler matches BAbil_MEXON_1.
    ''' </summary>
    Private Sub BAbil_MEXON_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXON_2.Click
        Modifica_Campi_Ingressi(2, "ON")
    End Sub


    ''' <summary>
    ''' OFF for contact 2.
    ''' </summary>
    Private Sub BAbil_MEXOFF_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXOFF_2.Click
        Modifica_Campi_Ingressi(2, "OFF")
    End Sub

    ''' <summary>
    ''' Message type of contact 2, from the Fonia side; it pairs with Sms_2 below.
    ''' </summary>
    Private Sub Fonia_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fonia_2.CheckedChanged
        Modifica_Campi_Ingressi(2, "TIPOMEX")
    End Sub

    ''' <summary>
    ''' Sms_2 sends the same TIPOMEX request for contact 2 as Fonia_2.
    ''' </summary>
    Private Sub Sms_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_2.CheckedChanged
        Modifica_Campi_Ingressi(2, "TIPOMEX")
    End Sub

    ''' <summary>
    ''' Uscita1_2 belongs to contact 2, as the 2 after the underscore and the argument both show.
    ''' </summary>
    Private Sub Uscita1_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita1_2.CheckedChanged
        Modifica_Campi_Ingressi(2, "TIPOMEX")
    End Sub

    ''' <summary>
    ''' Uscita2_2 is the other output box of contact 2, and it also sends TIPOMEX rather than an
    ''' output-specific action.
    ''' </summary>
    Private Sub Uscita2_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita2_2.CheckedChanged
        Modifica_Campi_Ingressi(2, "TIPOMEX")
    End Sub

    ''' <summary>
    ''' Input type COM for contact 2.
    ''' </summary>
    Private Sub Commutato_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commutato_2.CheckedChanged
        Modifica_Campi_Ingressi(2, "INGRESSO-COM")
    End Sub

    ''' <summary>
    ''' Input type BIL for contact 2.
    ''' </summary>
    Private Sub Bilanciato_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanciato_2.CheckedChanged
        Modifica_Campi_Ingressi(2, "INGRESSO-BIL")
    End Sub

    ''' <summary>
    ''' Input type ANA for contact 2.
    ''' </summary>
    Private Sub Analogico_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analogico_2.CheckedChanged
        Modifica_Campi_Ingressi(2, "INGRESSO-ANA")
    End Sub


    ''' <summary>
    ''' Settore2_1 is contact 2, sector 1. The first digit of the name matches the argument.
    ''' </summary>
    Private Sub Settore2_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore2_1.CheckedChanged
        Modifica_Campi_Ingressi(2, "SETTORE")
    End Sub

    Private Sub Settore2_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore2_2.CheckedChanged
        Modifica_Campi_Ingressi(2, "SETTORE")
    End Sub

    Private Sub Settore2_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore2_3.CheckedChanged
        Modifica_Campi_Ingressi(2, "SETTORE")
    End Sub

    ''' <summary>
    ''' Sector 4 of contact 2 is the last handler for that contact in the checkbox groups.
    ''' </summary>
    Private Sub Settore2_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore2_4.CheckedChanged
        Modifica_Campi_Ingressi(2, "SETTORE")
    End Sub

    ' RUBRICA 3
    Private Sub BAbil_MEX_ESCL_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEX_ESCL_3.Click
        ' ESCLUDI for contact 3. The handlers for contacts 3 to 8 repeat the contact 2 set with
        ' their own number.
        Modifica_Campi_Ingressi(3, "ESCLUDI")
    End Sub

    Private Sub BAbil_MEXON_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXON_3.Click
        ' ON for contact 3.
        Modifica_Campi_Ingressi(3, "ON")
    End Sub

    Private Sub BAbil_MEXOFF_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXOFF_3.Click
        ' OFF for contact 3.
        Modifica_Campi_Ingressi(3, "OFF")
    End Sub

    Private Sub Fonia_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fonia_3.CheckedChanged
        ' TIPOMEX for contact 3, from the Fonia side.
        Modifica_Campi_Ingressi(3, "TIPOMEX")
    End Sub

    Private Sub Sms_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_3.CheckedChanged
        Modifica_Campi_Ingressi(3, "TIPOMEX")
    End Sub

    Private Sub Uscita1_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita1_3.CheckedChanged
        ' The output boxes of contact 3 send TIPOMEX as well, not a separate output action.
        Modifica_Campi_Ingressi(3, "TIPOMEX")
    End Sub

    Private Sub Uscita2_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita2_3.CheckedChanged
        Modifica_Campi_Ingressi(3, "TIPOMEX")
    End Sub

    Private Sub Commutato_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commutato_3.CheckedChanged
        ' The input type of contact 3 starts here with COM; BIL and ANA follow.
        Modifica_Campi_Ingressi(3, "INGRESSO-COM")
    End Sub

    Private Sub Bilanciato_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanciato_3.CheckedChanged
        Modifica_Campi_Ingressi(3, "INGRESSO-BIL")
    End Sub

    Private Sub Analogico_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analogico_3.CheckedChanged
        Modifica_Campi_Ingressi(3, "INGRESSO-ANA")
    End Sub


    ''' <summary>
    ''' In Settore3_1, 3 is the contact passed below and 1 is the sector, which is not passed.
    ''' </summary>
    Private Sub Settore3_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore3_1.CheckedChanged
        Modifica_Campi_Ingressi(3, "SETTORE")
    End Sub

    Private Sub Settore3_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore3_2.CheckedChanged
        Modifica_Campi_Ingressi(3, "SETTORE")
    End Sub

    Private Sub Settore3_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore3_3.CheckedChanged
        Modifica_Campi_Ingressi(3, "SETTORE")
    End Sub

    Private Sub Settore3_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore3_4.CheckedChanged
        Modifica_Campi_Ingressi(3, "SETTORE")
    End Sub

    ' RUBRICA 4
    Private Sub BAbil_MEX_ESCL_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEX_ESCL_4.Click
        ' The contact 4 block starts here, and every handler in it passes 4.
        Modifica_Campi_Ingressi(4, "ESCLUDI")
    End Sub

    Private Sub BAbil_MEXON_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXON_4.Click
        Modifica_Campi_Ingressi(4, "ON")
    End Sub

    Private Sub BAbil_MEXOFF_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXOFF_4.Click
        ' OFF for contact 4.
        Modifica_Campi_Ingressi(4, "OFF")
    End Sub

    Private Sub Fonia_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fonia_4.CheckedChanged
        Modifica_Campi_Ingressi(4, "TIPOMEX")
    End Sub

    Private Sub Sms_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_4.CheckedChanged
        Modifica_Campi_Ingressi(4, "TIPOMEX")
    End Sub

    Private Sub Uscita1_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita1_4.CheckedChanged
        Modifica_Campi_Ingressi(4, "TIPOMEX")
    End Sub

    Private Sub Uscita2_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita2_4.CheckedChanged
        ' Uscita2_4 passes 4, the digit after the underscore.
        Modifica_Campi_Ingressi(4, "TIPOMEX")
    End Sub

    Private Sub Commutato_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commutato_4.CheckedChanged
        Modifica_Campi_Ingressi(4, "INGRESSO-COM")
    End Sub

    Private Sub Bilanciato_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanciato_4.CheckedChanged
        Modifica_Campi_Ingressi(4, "INGRESSO-BIL")
    End Sub

    Private Sub Analogico_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analogico_4.CheckedChanged
        Modifica_Campi_Ingressi(4, "INGRESSO-ANA")
    End Sub

    ''' <summary>
    ''' Settore4_1 passes 4, the digit before the underscore.
    ''' </summary>
    Private Sub Settore4_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore4_1.CheckedChanged
        Modifica_Campi_Ingressi(4, "SETTORE")
    End Sub

    Private Sub Settore4_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore4_2.CheckedChanged
        Modifica_Campi_Ingressi(4, "SETTORE")
    End Sub

    Private Sub Settore4_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore4_3.CheckedChanged
        Modifica_Campi_Ingressi(4, "SETTORE")
    End Sub

    Private Sub Settore4_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore4_4.CheckedChanged
        Modifica_Campi_Ingressi(4, "SETTORE")
    End Sub

    ' RUBRICA 5
    Private Sub BAbil_MEX_ESCL_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEX_ESCL_5.Click
        ' The contact 5 block starts here, and every call in it passes 5.
        Modifica_Campi_Ingressi(5, "ESCLUDI")
    End Sub

    Private Sub BAbil_MEXON_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXON_5.Click
        Modifica_Campi_Ingressi(5, "ON")
    End Sub

    Private Sub BAbil_MEXOFF_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXOFF_5.Click
        Modifica_Campi_Ingressi(5, "OFF")
    End Sub

    Private Sub Fonia_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fonia_5.CheckedChanged
        Modifica_Campi_Ingressi(5, "TIPOMEX")
    End Sub

    Private Sub Sms_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_5.CheckedChanged
        Modifica_Campi_Ingressi(5, "TIPOMEX")
    End Sub

    Private Sub Uscita1_5CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita1_5.CheckedChanged
        ' Output box of contact 5; TIPOMEX again.
        Modifica_Campi_Ingressi(5, "TIPOMEX")
    End Sub

    Private Sub Uscita2_5CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita2_5.CheckedChanged
        Modifica_Campi_Ingressi(5, "TIPOMEX")
    End Sub

    Private Sub Commutato_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commutato_5.CheckedChanged
        Modifica_Campi_Ingressi(5, "INGRESSO-COM")
    End Sub

    Private Sub Bilanciato_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanciato_5.CheckedChanged
        Modifica_Campi_Ingressi(5, "INGRESSO-BIL")
    End Sub

    Private Sub Analogico_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analogico_5.CheckedChanged
        Modifica_Campi_Ingressi(5, "INGRESSO-ANA")
    End Sub


    ''' <summary>
    ''' Settore5_1 is contact 5, sector 1.
    ''' </summary>
    Private Sub Settore5_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore5_1.CheckedChanged
        Modifica_Campi_Ingressi(5, "SETTORE")
    End Sub

    Private Sub Settore5_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore5_2.CheckedChanged
        Modifica_Campi_Ingressi(5, "SETTORE")
    End Sub

    Private Sub Settore5_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore5_3.CheckedChanged
        Modifica_Campi_Ingressi(5, "SETTORE")
    End Sub

    Private Sub Settore5_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore5_4.CheckedChanged
        Modifica_Campi_Ingressi(5, "SETTORE")
    End Sub

    ' RUBRICA 6
    Private Sub BAbil_MEX_ESCL_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEX_ESCL_6.Click
        ' The contact 6 block starts here. Contact 6 is also saved by GroupBox_RUB_6_Leave when
        ' focus leaves its box.
        Modifica_Campi_Ingressi(6, "ESCLUDI")
    End Sub

    Private Sub BAbil_MEXON_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXON_6.Click
        Modifica_Campi_Ingressi(6, "ON")
    End Sub

    Private Sub BAbil_MEXOFF_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXOFF_6.Click
        Modifica_Campi_Ingressi(6, "OFF")
    End Sub

    Private Sub Fonia_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fonia_6.CheckedChanged
        ' TIPOMEX for contact 6, which sits alongside the UtentiSMS(5) test in its Leave handler.
        Modifica_Campi_Ingressi(6, "TIPOMEX")
    End Sub

    Private Sub Sms_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_6.CheckedChanged
        Modifica_Campi_Ingressi(6, "TIPOMEX")
    End Sub

    Private Sub Uscita1_6CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita1_6.CheckedChanged
        Modifica_Campi_Ingressi(6, "TIPOMEX")
    End Sub

    Private Sub Uscita2_6CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita2_6.CheckedChanged
        Modifica_Campi_Ingressi(6, "TIPOMEX")
    End Sub

    Private Sub Commutato_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commutato_6.CheckedChanged
        Modifica_Campi_Ingressi(6, "INGRESSO-COM")
    End Sub

    Private Sub Bilanciato_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanciato_6.CheckedChanged
        Modifica_Campi_Ingressi(6, "INGRESSO-BIL")
    End Sub

    Private Sub Analogico_6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analogico_6.CheckedChanged
        Modifica_Campi_Ingressi(6, "INGRESSO-ANA")
    End Sub

    ''' <summary>
    ''' Settore6_1 is contact 6, sector 1.
    ''' </summary>
    Private Sub Settore6_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore6_1.CheckedChanged
        Modifica_Campi_Ingressi(6, "SETTORE")
    End Sub

    Private Sub Settore6_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore6_2.CheckedChanged
        Modifica_Campi_Ingressi(6, "SETTORE")
    End Sub

    Private Sub Settore6_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore6_3.CheckedChanged
        Modifica_Campi_Ingressi(6, "SETTORE")
    End Sub

    Private Sub Settore6_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore6_4.CheckedChanged
        Modifica_Campi_Ingressi(6, "SETTORE")
    End Sub

    ' RUBRICA 7
    Private Sub BAbil_MEX_ESCL_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEX_ESCL_7.Click
        ' The contact 7 block starts here; GroupBox_RUB_7_Leave saves this contact.
        Modifica_Campi_Ingressi(7, "ESCLUDI")
    End Sub

    Private Sub BAbil_MEXON_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXON_7.Click
        Modifica_Campi_Ingressi(7, "ON")
    End Sub

    Private Sub BAbil_MEXOFF_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXOFF_7.Click
        Modifica_Campi_Ingressi(7, "OFF")
    End Sub

    Private Sub Fonia_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fonia_7.CheckedChanged
        Modifica_Campi_Ingressi(7, "TIPOMEX")
    End Sub

    Private Sub Sms_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_7.CheckedChanged
        Modifica_Campi_Ingressi(7, "TIPOMEX")
    End Sub

    Private Sub Uscita1_7CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita1_7.CheckedChanged
        Modifica_Campi_Ingressi(7, "TIPOMEX")
    End Sub

    Private Sub Uscita2_7CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita2_7.CheckedChanged
        Modifica_Campi_Ingressi(7, "TIPOMEX")
    End Sub

    Private Sub Commutato_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commutato_7.CheckedChanged
        Modifica_Campi_Ingressi(7, "INGRESSO-COM")
    End Sub

    Private Sub Bilanciato_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanciato_7.CheckedChanged
        Modifica_Campi_Ingressi(7, "INGRESSO-BIL")
    End Sub

    Private Sub Analogico_7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analogico_7.CheckedChanged
        ' Input type ANA for contact 7.
        Modifica_Campi_Ingressi(7, "INGRESSO-ANA")
    End Sub

    Private Sub Settore7_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore7_1.CheckedChanged
        Modifica_Campi_Ingressi(7, "SETTORE")
    End Sub

    Private Sub Settore7_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore7_2.CheckedChanged
        Modifica_Campi_Ingressi(7, "SETTORE")
    End Sub

    Private Sub Settore7_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore7_3.CheckedChanged
        Modifica_Campi_Ingressi(7, "SETTORE")
    End Sub

    Private Sub Settore7_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore7_4.CheckedChanged
        Modifica_Campi_Ingressi(7, "SETTORE")
    End Sub

    ' RUBRICA 8
    Private Sub BAbil_MEX_ESCL_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEX_ESCL_8.Click
        ' The contact 8 block starts here. It is the highest contact number passed to
        ' Modifica_Campi_Ingressi, and GroupBox_RUB_8_Leave saves it.
        Modifica_Campi_Ingressi(8, "ESCLUDI")
    End Sub

    Private Sub BAbil_MEXON_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXON_8.Click
        Modifica_Campi_Ingressi(8, "ON")
    End Sub

    Private Sub BAbil_MEXOFF_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbil_MEXOFF_8.Click
        Modifica_Campi_Ingressi(8, "OFF")
    End Sub

    Private Sub Fonia_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fonia_8.CheckedChanged
        Modifica_Campi_Ingressi(8, "TIPOMEX")
    End Sub

    Private Sub Sms_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_8.CheckedChanged
        Modifica_Campi_Ingressi(8, "TIPOMEX")
    End Sub

    Private Sub Uscita1_8CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita1_8.CheckedChanged
        Modifica_Campi_Ingressi(8, "TIPOMEX")
    End Sub

    Private Sub Uscita2_8CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uscita2_8.CheckedChanged
        Modifica_Campi_Ingressi(8, "TIPOMEX")
    End Sub

    Private Sub Commutato_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commutato_8.CheckedChanged
        Modifica_Campi_Ingressi(8, "INGRESSO-COM")
    End Sub

    Private Sub Bilanciato_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bilanciato_8.CheckedChanged
        Modifica_Campi_Ingressi(8, "INGRESSO-BIL")
    End Sub

    Private Sub Analogico_8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analogico_8.CheckedChanged
        Modifica_Campi_Ingressi(8, "INGRESSO-ANA")
    End Sub

    Private Sub Settore8_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore8_1.CheckedChanged
        Modifica_Campi_Ingressi(8, "SETTORE")
    End Sub

    Private Sub Settore8_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore8_2.CheckedChanged
        Modifica_Campi_Ingressi(8, "SETTORE")
    End Sub

    Private Sub Settore8_3CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore8_3.CheckedChanged
        Modifica_Campi_Ingressi(8, "SETTORE")
    End Sub

    Private Sub Settore8_4CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settore8_4.CheckedChanged
        ' Sector 4 of contact 8, the last sector handler.
        Modifica_Campi_Ingressi(8, "SETTORE")
    End Sub

    ' PREALLARME
    Private Sub Preall_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preall_1.SelectedIndexChanged
        ' Pre-alarm changes go through the same routine as the other contact fields. Preall_N
        ' always belongs to contact N.
        Modifica_Campi_Ingressi(1, "PREALLARM")
    End Sub

    ''' <summary>
    ''' Preall_2 passes contact 2. SelectedIndexChanged is also raised when the selection is set
    ''' from code, not only when the user picks an item.
    ''' </summary>
    Private Sub Preall_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preall_2.SelectedIndexChanged
        Modifica_Campi_Ingressi(2, "PREALLARM")
    End Sub

    Private Sub Preall_3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preall_3.SelectedIndexChanged
        Modifica_Campi_Ingressi(3, "PREALLARM")
    End Sub

    Private Sub Preall_4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preall_4.SelectedIndexChanged
        Modifica_Campi_Ingressi(4, "PREALLARM")
    End Sub

    Private Sub Preall_5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preall_5.SelectedIndexChanged
        ' Pre-alarm of contact 5.
        Modifica_Campi_Ingressi(5, "PREALLARM")
    End Sub

    Private Sub Preall_6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preall_6.SelectedIndexChanged
        Modifica_Campi_Ingressi(6, "PREALLARM")
    End Sub

    Private Sub Preall_7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preall_7.SelectedIndexChanged
        Modifica_Campi_Ingressi(7, "PREALLARM")
    End Sub

    Private Sub Preall_8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preall_8.SelectedIndexChanged
        ' Preall_8 passes contact 8, the highest contact number.
        Modifica_Campi_Ingressi(8, "PREALLARM")
    End Sub


    ''' <summary>
    ''' ButtonTEL_N passes contact N. Campi_Tel_Sms takes the kind first and the contact second, the
    ''' reverse of the argument order of Modifica_Campi_Ingressi.
    ''' </summary>
    Private Sub ButtonTEL_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTEL_1.Click
        ' Voice and SMS numbers of a contact are opened by separate buttons. The first argument
        ' selects the kind, with the casing "Fonia" and "Sms" used by every call here.
        Campi_Tel_Sms("Fonia", 1)
    End Sub

    ''' <summary>
    ''' Voice fields of contact 2.
    ''' </summary>
    Private Sub ButtonTEL_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTEL_2.Click
        Campi_Tel_Sms("Fonia", 2)
    End Sub

    Private Sub ButtonTEL_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTEL_3.Click
        Campi_Tel_Sms("Fonia", 3)
    End Sub

    Private Sub ButtonTEL_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTEL_4.Click
        Campi_Tel_Sms("Fonia", 4)
    End Sub

    Private Sub ButtonTEL_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTEL_5.Click
        Campi_Tel_Sms("Fonia", 5)
    End Sub

    Private Sub ButtonTEL_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTEL_6.Click
        Campi_Tel_Sms("Fonia", 6)
    End Sub

    Private Sub ButtonTEL_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTEL_7.Click
        Campi_Tel_Sms("Fonia", 7)
    End Sub

    Private Sub ButtonTEL_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTEL_8.Click
        ' Voice fields of contact 8, the last TEL button.
        Campi_Tel_Sms("Fonia", 8)
    End Sub


    ''' <summary>
    ''' The SMS buttons mirror the TEL buttons with "Sms" as the kind; ButtonSMS_N passes contact N.
    ''' </summary>
    Private Sub ButtonSMS_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMS_1.Click
        Campi_Tel_Sms("Sms", 1)
    End Sub

    Private Sub ButtonSMS_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMS_2.Click
        Campi_Tel_Sms("Sms", 2)
    End Sub

    Private Sub ButtonSMS_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMS_3.Click
        Campi_Tel_Sms("Sms", 3)
    End Sub

    Private Sub ButtonSMS_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMS_4.Click
        Campi_Tel_Sms("Sms", 4)
    End Sub

    Private Sub ButtonSMS_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMS_5.Click
        Campi_Tel_Sms("Sms", 5)
    End Sub

    Private Sub ButtonSMS_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMS_6.Click
        Campi_Tel_Sms("Sms", 6)
    End Sub

    Private Sub ButtonSMS_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMS_7.Click
        Campi_Tel_Sms("Sms", 7)
    End Sub

    Private Sub ButtonSMS_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSMS_8.Click
        ' SMS fields of contact 8, the last SMS button.
        Campi_Tel_Sms("Sms", 8)
    End Sub


    ''' <summary>
    ''' The delete button sits among the contact handlers, but this handler calls Elimina directly,
    ''' with no arguments and no check of its own.
    ''' </summary>
    Private Sub Tasto_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto_elimina.Click
        ' No contact number is passed, so this button does not choose which entry Elimina removes.
        Elimina()
    End Sub
#End Region

#Region " FORM GSM MESSAGGI"

    ''' <summary>
    ''' Message slots have their own save routine, Salva_Database_Messaggi, which takes only the
    ''' slot number. They are kept apart from the contact and output saves above.
    ''' </summary>
    Private Sub GroupBox1_mex_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1_mex.Leave
        ' Messages are saved when focus leaves their group box. The argument is the message slot,
        ' 1 to 8, one group box per slot.
        Salva_Database_Messaggi(1)
    End Sub

    ''' <summary>
    ''' Slot 2 is saved when focus leaves GroupBox2_mex.
    ''' </summary>
    Private Sub GroupBox2_mex_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2_mex.Leave
        Salva_Database_Messaggi(2)
    End Sub

    Private Sub GroupBox3_mex_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox3_mex.Leave
        Salva_Database_Messaggi(3)
    End Sub

    Private Sub GroupBox4_mex_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox4_mex.Leave
        Salva_Database_Messaggi(4)
    End Sub

    Private Sub GroupBox5_mex_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox5_mex.Leave
        Salva_Database_Messaggi(5)
    End Sub

    Private Sub GroupBox6_mex_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox6_mex.Leave
        Salva_Database_Messaggi(6)
    End Sub

    Private Sub GroupBox7_mex_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox7_mex.Leave
        Salva_Database_Messaggi(7)
    End Sub

    Private Sub GroupBox8_mex_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox8_mex.Leave
        ' Slot 8, the last message group box.
        Salva_Database_Messaggi(8)
    End Sub


    ''' <summary>
    ''' In Sel_mex_1_1 the first digit is the slot passed to Assegna_messaggio, and the second digit
    ''' chooses ON (1) or OFF (2).
    ''' </summary>
    Private Sub Sel_mex_1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_1_1.Click
        ' In each slot the _1 button assigns the ON message and the _2 button the OFF message.
        Assegna_messaggio(1, "ON")
    End Sub

    ''' <summary>
    ''' Sel_mex_1_2 is the OFF side of slot 1.
    ''' </summary>
    Private Sub Sel_mex_1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_1_2.Click
        Assegna_messaggio(1, "OFF")
    End Sub

    ' Tasto Selezione
    Private Sub Sel_mex_2_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_2_1.Click
        ' Slot 2, ON side.
        Assegna_messaggio(2, "ON")
    End Sub

    Private Sub Sel_mex_2_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_2_2.Click
        ' Slot 2, OFF side.
        Assegna_messaggio(2, "OFF")
    End Sub

    Private Sub Sel_mex_3_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_3_1.Click
        Assegna_messaggio(3, "ON")
    End Sub

    Private Sub Sel_mex_3_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_3_2.Click
        Assegna_messaggio(3, "OFF")
    End Sub

    Private Sub Sel_mex_4_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_4_1.Click
        Assegna_messaggio(4, "ON")
    End Sub

    Private Sub Sel_mex_4_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_4_2.Click
        Assegna_messaggio(4, "OFF")
    End Sub

    Private Sub Sel_mex_5_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_5_1.Click
        Assegna_messaggio(5, "ON")
    End Sub

    Private Sub Sel_mex_5_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_5_2.Click
        ' Slot 5, OFF side.
        Assegna_messaggio(5, "OFF")
    End Sub

    Private Sub Sel_mex_6_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_6_1.Click
        Assegna_messaggio(6, "ON")
    End Sub

    Private Sub Sel_mex_6_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_6_2.Click
        Assegna_messaggio(6, "OFF")
    End Sub

    Private Sub Sel_mex_7_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_7_1.Click
        Assegna_messaggio(7, "ON")
    End Sub

    Private Sub Sel_mex_7_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_7_2.Click
        Assegna_messaggio(7, "OFF")
    End Sub

    Private Sub Sel_mex_8_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_8_1.Click
        Assegna_messaggio(8, "ON")
    End Sub

    Private Sub Sel_mex_8_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_8_2.Click
        ' Slot 8, OFF side; it is the last of the ON/OFF pairs.
        Assegna_messaggio(8, "OFF")
    End Sub

    ''' <summary>
    ''' The name Sel_mex_9 has no second digit, which fits its single action.
    ''' </summary>
    Private Sub Sel_mex_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sel_mex_9.Click
        ' Slot 9 has a single button and uses the PLAY action instead of the ON/OFF pair used by
        ' slots 1 to 8.
        Assegna_messaggio(9, "PLAY")
    End Sub

    ''' <summary>
    ''' Each SmsText handler only sets a flag in modifica_mexsms. None of these handlers saves or
    ''' sends anything, and none of them sets a flag back to False.
    ''' </summary>
    Private Sub SmsText1_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText1_1.TextChanged
        ' TextChanged is also raised when text is assigned from code, including during designer
        ' initialisation. The IsHandleCreated test stops those early assignments from marking the
        ' message as edited, so only changes made after the box has a window handle count.
        If SmsText1_1.IsHandleCreated Then
            ' Both boxes of message 1, SmsText1_1 and SmsText1_2, set the same flag at index 0.
            ' The flag index is always the message number minus one, so SmsText5_2 sets
            ' modifica_mexsms(4).
            modifica_mexsms(0) = True
        End If
    End Sub

    ''' <summary>
    ''' SmsText1_2 tests its own IsHandleCreated, so each box starts counting edits once that box
    ''' has its own handle.
    ''' </summary>
    Private Sub SmsText1_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText1_2.TextChanged
        If SmsText1_2.IsHandleCreated Then
            modifica_mexsms(0) = True
        End If
    End Sub

    ''' <summary>
    ''' Message 2 maps to index 1 of modifica_mexsms.
    ''' </summary>
    Private Sub SmsText2_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText2_1.TextChanged
        If SmsText2_1.IsHandleCreated Then
            modifica_mexsms(1) = True
        End If
    End Sub

    Private Sub SmsText2_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText2_2.TextChanged
        If SmsText2_2.IsHandleCreated Then
            modifica_mexsms(1) = True
        End If
    End Sub

    Private Sub SmsText3_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText3_1.TextChanged
        If SmsText3_1.IsHandleCreated Then
            modifica_mexsms(2) = True
        End If
    End Sub

    Private Sub SmsText3_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText3_2.TextChanged
        If SmsText3_2.IsHandleCreated Then
            modifica_mexsms(2) = True
        End If
    End Sub

    ''' <summary>
    ''' Message 4 maps to index 3.
    ''' </summary>
    Private Sub SmsText4_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText4_1.TextChanged
        If SmsText4_1.IsHandleCreated Then
            modifica_mexsms(3) = True
        End If
    End Sub

    Private Sub SmsText4_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText4_2.TextChanged
        If SmsText4_2.IsHandleCreated Then
            modifica_mexsms(3) = True
        End If
    End Sub

    Private Sub SmsText5_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText5_1.TextChanged
        If SmsText5_1.IsHandleCreated Then
            modifica_mexsms(4) = True
        End If
    End Sub

    Private Sub SmsText5_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText5_2.TextChanged
        If SmsText5_2.IsHandleCreated Then
            modifica_mexsms(4) = True
        End If
    End Sub

    ''' <summary>
    ''' Message 6 maps to index 5.
    ''' </summary>
    Private Sub SmsText6_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText6_1.TextChanged
        If SmsText6_1.IsHandleCreated Then
            modifica_mexsms(5) = True
        End If
    End Sub

    Private Sub SmsText6_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText6_2.TextChanged
        If SmsText6_2.IsHandleCreated Then
            modifica_mexsms(5) = True
        End If
    End Sub

    Private Sub SmsText7_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText7_1.TextChanged
        If SmsText7_1.IsHandleCreated Then
            modifica_mexsms(6) = True
        End If
    End Sub

    Private Sub SmsText7_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText7_2.TextChanged
        If SmsText7_2.IsHandleCreated Then
            modifica_mexsms(6) = True
        End If
    End Sub

    Private Sub SmsText8_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText8_1.TextChanged
        If SmsText8_1.IsHandleCreated Then
            modifica_mexsms(7) = True
        End If
    End Sub

    ''' <summary>
    ''' Message 8 maps to index 7, so modifica_mexsms needs at least eight elements.
    ''' </summary>
    Private Sub SmsText8_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmsText8_2.TextChanged
        If SmsText8_2.IsHandleCreated Then
            modifica_mexsms(7) = True
        End If
    End Sub


    ''' <summary>
    ''' Button_play1_1 is the ON side of message 1. The digit after the underscore picks ON (1) or
    ''' OFF (2), and the digit before it is the message.
    ''' </summary>
    Private Sub Button_play1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play1_1.Click
        ' If the ON flag for this message is set, the recording is sent to the device; otherwise
        ' it is fetched from it. Index 0 belongs to message 1, so Button_playN_1 reads
        ' tasto_flash_ON(N - 1).
        If tasto_flash_ON(0) = True Then
            ' The send call passes 0 as the last argument for the ON and OFF buttons alike, so
            ' this argument does not tell the two sides apart when sending.
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 1, 0)
        Else
            ' Fetching passes 1 for the ON recording and 2 for the OFF recording, as
            ' Button_play1_2 shows. The third argument is the message number, 1-based, not the
            ' array index.
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Button_play1_2 is the OFF side of message 1. It uses the same send and fetch operation names
    ''' as the ON side.
    ''' </summary>
    Private Sub Button_play1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play1_2.Click
        ' The OFF button reads tasto_flash_OFF, a separate array from the ON flags, so each side
        ' of a message decides between send and fetch on its own.
        If tasto_flash_OFF(0) = True Then
            ' Sending from the OFF side makes the same call as sending from the ON side of message
            ' 1: Invia_Audio_Gsm with 1 and 0.
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 1, 0)
        Else
            ' Fetching the OFF recording passes 2 as the last argument, where the ON side passes
            ' 1.
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 1, 2)
        End If
    End Sub

    ''' <summary>
    ''' Message 2, ON side: the flag index is 1 and the message number passed is 2.
    ''' </summary>
    Private Sub Button_play2_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play2_1.Click
        If tasto_flash_ON(1) = True Then
            ' Send for message 2; the last argument is 0 here as in every Invia_Audio_Gsm call in
            ' this file.
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 2, 0)
        Else
            ' Fetch the ON recording of message 2: 2 is the message and 1 is the ON side.
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 2, 1)
        End If
    End Sub

    Private Sub Button_play2_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play2_2.Click
        If tasto_flash_OFF(1) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 2, 0)
        Else
            ' Fetch the OFF recording of message 2: 2 is the message and 2 is the OFF side.
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 2, 2)
        End If
    End Sub

    ''' <summary>
    ''' Message 3, ON side, which reads tasto_flash_ON(2).
    ''' </summary>
    Private Sub Button_play3_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play3_1.Click
        If tasto_flash_ON(2) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 3, 0)
        Else
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 3, 1)
        End If
    End Sub

    Private Sub Button_play3_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play3_2.Click
        If tasto_flash_OFF(2) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 3, 0)
        Else
            ' Fetch the OFF recording of message 3.
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 3, 2)
        End If
    End Sub

    ''' <summary>
    ''' Message 4, ON side, which reads tasto_flash_ON(3).
    ''' </summary>
    Private Sub Button_play4_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play4_1.Click
        If tasto_flash_ON(3) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 4, 0)
        Else
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 4, 1)
        End If
    End Sub

    Private Sub Button_play4_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play4_2.Click
        If tasto_flash_OFF(3) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 4, 0)
        Else
            ' Fetch the OFF recording of message 4.
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 4, 2)
        End If
    End Sub

    ''' <summary>
    ''' Message 5, ON side. The flag is read at click time, so its value when the button is pressed
    ''' decides between send and fetch.
    ''' </summary>
    Private Sub Button_play5_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play5_1.Click
        If tasto_flash_ON(4) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 5, 0)
        Else
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 5, 1)
        End If
    End Sub

    Private Sub Button_play5_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play5_2.Click
        If tasto_flash_OFF(4) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 5, 0)
        Else
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 5, 2)
        End If
    End Sub

    ''' <summary>
    ''' Message 6, ON side, which reads tasto_flash_ON(5).
    ''' </summary>
    Private Sub Button_play6_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play6_1.Click
        If tasto_flash_ON(5) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 6, 0)
        Else
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 6, 1)
        End If
    End Sub

    Private Sub Button_play6_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play6_2.Click
        If tasto_flash_OFF(5) = True Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 6, 0)
        Else
            ' Fetch the OFF recording of message 6.
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 6, 2)
        End If
    End Sub

    ''' <summary>
    ''' Message 7, ON side. tasto_flash_ON(6) decides the direction, and the message number passed
    ''' is 7.
    ''' </summary>
    Private Sub Button_play7_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_play7_1.Click
        If tasto_flash_ON(6) = True Then
            ' Send for message 7, with the same first two arguments as every send in this region.
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 7, 0)
        Else
            ' Fetch the ON recording of message 7: 7 is the message and 1 is the ON side.
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 7, 1)
        End If
    End Sub

#End Region


End Class
