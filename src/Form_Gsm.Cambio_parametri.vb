' Detaches and reattaches the change-event handlers of the form's parameter controls through two
' matching methods. While the handlers are detached, changes to those controls' Checked state,
' Text or selected index run none of them. Each method takes a Boolean that picks one of two
' separate control sets. True covers eight numbered groups of eleven check controls, sixteen
' SmsText boxes and eight Preall selectors; False covers the two numbered output groups and
' Stato_Set_ripeti_rel2, eleven controls in all. Neither method keeps state or touches the set it
' did not pick, so the events themselves are the only record of what is attached, and each Remove
' call must be balanced by an Add call with the same flag.
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

#Region "Metodi"

    ''' <summary>
    ''' Each RemoveHandler drops one subscription of the named method from that control's event. If
    ''' that method is not subscribed, the call does nothing and raises no error, so calling this
    ''' twice in a row is harmless. The handlers stay off until Add_cambio_parametri runs with the
    ''' same flag. A control listed here but not in the Add list would never run its handler again
    ''' while the form lives.
    ''' </summary>
    Private Sub Remuve_cambio_parametri(ByVal Ingressi As Boolean)
        ' The True branch walks groups 1 to 8 with the same eleven controls in the same order each
        ' time: Fonia, Sms, Uscita1, Uscita2, Settore n_1 to n_4, Commutato, Bilanciato,
        ' Analogico. That gives 8 × 11 = 88 CheckedChanged lines before the text and selector
        ' lines. The group index in the control name must equal the one in the handler name. For
        ' example, RemoveHandler Fonia_3.CheckedChanged with AddressOf Fonia_2_CheckedChanged
        ' would remove nothing, because that handler is not subscribed on Fonia_3, and Fonia_3
        ' would keep firing its own handler.
        If Ingressi Then  'ingressi
            ' Group 1. With these detached, setting Checked on these controls in code changes
            ' their state without calling any of these handlers.
            RemoveHandler Fonia_1.CheckedChanged, AddressOf Fonia_1_CheckedChanged
            RemoveHandler Sms_1.CheckedChanged, AddressOf Sms_1_CheckedChanged
            ' The Uscita and Settore handler names have no underscore before CheckedChanged,
            ' unlike Fonia, Sms, Commutato, Bilanciato and Analogico. AddressOf must use the
            ' declared name exactly, so copy these lines rather than retype them from the pattern.
            RemoveHandler Uscita1_1.CheckedChanged, AddressOf Uscita1_1CheckedChanged
            RemoveHandler Uscita2_1.CheckedChanged, AddressOf Uscita2_1CheckedChanged
            RemoveHandler Settore1_1.CheckedChanged, AddressOf Settore1_1CheckedChanged
            RemoveHandler Settore1_2.CheckedChanged, AddressOf Settore1_2CheckedChanged
            RemoveHandler Settore1_3.CheckedChanged, AddressOf Settore1_3CheckedChanged
            RemoveHandler Settore1_4.CheckedChanged, AddressOf Settore1_4CheckedChanged
            RemoveHandler Commutato_1.CheckedChanged, AddressOf Commutato_1_CheckedChanged
            RemoveHandler Bilanciato_1.CheckedChanged, AddressOf Bilanciato_1_CheckedChanged
            RemoveHandler Analogico_1.CheckedChanged, AddressOf Analogico_1_CheckedChanged
            ' Group 2 repeats the eleven-line pattern of group 1 with index 2. The Settore
            ' controls here run Settore2_1 to Settore2_4, so the first number is the group and the
            ' second is the position within it.
            RemoveHandler Fonia_2.CheckedChanged, AddressOf Fonia_2_CheckedChanged
            RemoveHandler Sms_2.CheckedChanged, AddressOf Sms_2_CheckedChanged
            RemoveHandler Uscita1_2.CheckedChanged, AddressOf Uscita1_2CheckedChanged
            RemoveHandler Uscita2_2.CheckedChanged, AddressOf Uscita2_2CheckedChanged
            RemoveHandler Settore2_1.CheckedChanged, AddressOf Settore2_1CheckedChanged
            RemoveHandler Settore2_2.CheckedChanged, AddressOf Settore2_2CheckedChanged
            RemoveHandler Settore2_3.CheckedChanged, AddressOf Settore2_3CheckedChanged
            RemoveHandler Settore2_4.CheckedChanged, AddressOf Settore2_4CheckedChanged
            RemoveHandler Commutato_2.CheckedChanged, AddressOf Commutato_2_CheckedChanged
            RemoveHandler Bilanciato_2.CheckedChanged, AddressOf Bilanciato_2_CheckedChanged
            RemoveHandler Analogico_2.CheckedChanged, AddressOf Analogico_2_CheckedChanged
            RemoveHandler Fonia_3.CheckedChanged, AddressOf Fonia_3_CheckedChanged
            RemoveHandler Sms_3.CheckedChanged, AddressOf Sms_3_CheckedChanged
            RemoveHandler Uscita1_3.CheckedChanged, AddressOf Uscita1_3CheckedChanged
            RemoveHandler Uscita2_3.CheckedChanged, AddressOf Uscita2_3CheckedChanged
            RemoveHandler Settore3_1.CheckedChanged, AddressOf Settore3_1CheckedChanged
            RemoveHandler Settore3_2.CheckedChanged, AddressOf Settore3_2CheckedChanged
            RemoveHandler Settore3_3.CheckedChanged, AddressOf Settore3_3CheckedChanged
            RemoveHandler Settore3_4.CheckedChanged, AddressOf Settore3_4CheckedChanged
            RemoveHandler Commutato_3.CheckedChanged, AddressOf Commutato_3_CheckedChanged
            RemoveHandler Bilanciato_3.CheckedChanged, AddressOf Bilanciato_3_CheckedChanged
            RemoveHandler Analogico_3.CheckedChanged, AddressOf Analogico_3_CheckedChanged
            ' Group 4. It is the same eleven controls in the same order, and the Add list keeps
            ' that order, so the two lists can be compared group by group.
            RemoveHandler Fonia_4.CheckedChanged, AddressOf Fonia_4_CheckedChanged
            RemoveHandler Sms_4.CheckedChanged, AddressOf Sms_4_CheckedChanged
            RemoveHandler Uscita1_4.CheckedChanged, AddressOf Uscita1_4CheckedChanged
            RemoveHandler Uscita2_4.CheckedChanged, AddressOf Uscita2_4CheckedChanged
            RemoveHandler Settore4_1.CheckedChanged, AddressOf Settore4_1CheckedChanged
            RemoveHandler Settore4_2.CheckedChanged, AddressOf Settore4_2CheckedChanged
            RemoveHandler Settore4_3.CheckedChanged, AddressOf Settore4_3CheckedChanged
            RemoveHandler Settore4_4.CheckedChanged, AddressOf Settore4_4CheckedChanged
            RemoveHandler Commutato_4.CheckedChanged, AddressOf Commutato_4_CheckedChanged
            RemoveHandler Bilanciato_4.CheckedChanged, AddressOf Bilanciato_4_CheckedChanged
            RemoveHandler Analogico_4.CheckedChanged, AddressOf Analogico_4_CheckedChanged
            RemoveHandler Fonia_5.CheckedChanged, AddressOf Fonia_5_CheckedChanged
            RemoveHandler Sms_5.CheckedChanged, AddressOf Sms_5_CheckedChanged
            RemoveHandler Uscita1_5.CheckedChanged, AddressOf Uscita1_5CheckedChanged
            RemoveHandler Uscita2_5.CheckedChanged, AddressOf Uscita2_5CheckedChanged
            RemoveHandler Settore5_1.CheckedChanged, AddressOf Settore5_1CheckedChanged
            RemoveHandler Settore5_2.CheckedChanged, AddressOf Settore5_2CheckedChanged
            RemoveHandler Settore5_3.CheckedChanged, AddressOf Settore5_3CheckedChanged
            RemoveHandler Settore5_4.CheckedChanged, AddressOf Settore5_4CheckedChanged
            RemoveHandler Commutato_5.CheckedChanged, AddressOf Commutato_5_CheckedChanged
            RemoveHandler Bilanciato_5.CheckedChanged, AddressOf Bilanciato_5_CheckedChanged
            RemoveHandler Analogico_5.CheckedChanged, AddressOf Analogico_5_CheckedChanged
            RemoveHandler Fonia_6.CheckedChanged, AddressOf Fonia_6_CheckedChanged
            RemoveHandler Sms_6.CheckedChanged, AddressOf Sms_6_CheckedChanged
            RemoveHandler Uscita1_6.CheckedChanged, AddressOf Uscita1_6CheckedChanged
            RemoveHandler Uscita2_6.CheckedChanged, AddressOf Uscita2_6CheckedChanged
            RemoveHandler Settore6_1.CheckedChanged, AddressOf Settore6_1CheckedChanged
            RemoveHandler Settore6_2.CheckedChanged, AddressOf Settore6_2CheckedChanged
            RemoveHandler Settore6_3.CheckedChanged, AddressOf Settore6_3CheckedChanged
            RemoveHandler Settore6_4.CheckedChanged, AddressOf Settore6_4CheckedChanged
            RemoveHandler Commutato_6.CheckedChanged, AddressOf Commutato_6_CheckedChanged
            RemoveHandler Bilanciato_6.CheckedChanged, AddressOf Bilanciato_6_CheckedChanged
            RemoveHandler Analogico_6.CheckedChanged, AddressOf Analogico_6_CheckedChanged
            RemoveHandler Fonia_7.CheckedChanged, AddressOf Fonia_7_CheckedChanged
            RemoveHandler Sms_7.CheckedChanged, AddressOf Sms_7_CheckedChanged
            RemoveHandler Uscita1_7.CheckedChanged, AddressOf Uscita1_7CheckedChanged
            RemoveHandler Uscita2_7.CheckedChanged, AddressOf Uscita2_7CheckedChanged
            RemoveHandler Settore7_1.CheckedChanged, AddressOf Settore7_1CheckedChanged
            RemoveHandler Settore7_2.CheckedChanged, AddressOf Settore7_2CheckedChanged
            RemoveHandler Settore7_3.CheckedChanged, AddressOf Settore7_3CheckedChanged
            RemoveHandler Settore7_4.CheckedChanged, AddressOf Settore7_4CheckedChanged
            RemoveHandler Commutato_7.CheckedChanged, AddressOf Commutato_7_CheckedChanged
            RemoveHandler Bilanciato_7.CheckedChanged, AddressOf Bilanciato_7_CheckedChanged
            RemoveHandler Analogico_7.CheckedChanged, AddressOf Analogico_7_CheckedChanged
            ' Group 8 is the last group handled. A ninth group would need eleven new lines here
            ' and the same eleven in the Add method, or its handlers would stay attached during
            ' updates.
            RemoveHandler Fonia_8.CheckedChanged, AddressOf Fonia_8_CheckedChanged
            RemoveHandler Sms_8.CheckedChanged, AddressOf Sms_8_CheckedChanged
            RemoveHandler Uscita1_8.CheckedChanged, AddressOf Uscita1_8CheckedChanged
            RemoveHandler Uscita2_8.CheckedChanged, AddressOf Uscita2_8CheckedChanged
            RemoveHandler Settore8_1.CheckedChanged, AddressOf Settore8_1CheckedChanged
            RemoveHandler Settore8_2.CheckedChanged, AddressOf Settore8_2CheckedChanged
            RemoveHandler Settore8_3.CheckedChanged, AddressOf Settore8_3CheckedChanged
            RemoveHandler Settore8_4.CheckedChanged, AddressOf Settore8_4CheckedChanged
            RemoveHandler Commutato_8.CheckedChanged, AddressOf Commutato_8_CheckedChanged
            RemoveHandler Bilanciato_8.CheckedChanged, AddressOf Bilanciato_8_CheckedChanged
            RemoveHandler Analogico_8.CheckedChanged, AddressOf Analogico_8_CheckedChanged

            ' Sheet SMS
            RemoveHandler SmsText1_1.TextChanged, AddressOf SmsText1_1_TextChanged
            ' The SMS texts come in pairs, _1 and _2, for each of groups 1 to 8, so there are
            ' sixteen TextChanged lines. A WinForms text box raises TextChanged on any change to
            ' Text, including assignment from code. Detaching them therefore keeps text written in
            ' code from reaching SmsTextn_m_TextChanged.
            RemoveHandler SmsText1_2.TextChanged, AddressOf SmsText1_2_TextChanged
            RemoveHandler SmsText2_1.TextChanged, AddressOf SmsText2_1_TextChanged
            RemoveHandler SmsText2_2.TextChanged, AddressOf SmsText2_2_TextChanged
            RemoveHandler SmsText3_1.TextChanged, AddressOf SmsText3_1_TextChanged
            RemoveHandler SmsText3_2.TextChanged, AddressOf SmsText3_2_TextChanged
            RemoveHandler SmsText4_1.TextChanged, AddressOf SmsText4_1_TextChanged
            RemoveHandler SmsText4_2.TextChanged, AddressOf SmsText4_2_TextChanged
            RemoveHandler SmsText5_1.TextChanged, AddressOf SmsText5_1_TextChanged
            RemoveHandler SmsText5_2.TextChanged, AddressOf SmsText5_2_TextChanged
            RemoveHandler SmsText6_1.TextChanged, AddressOf SmsText6_1_TextChanged
            RemoveHandler SmsText6_2.TextChanged, AddressOf SmsText6_2_TextChanged
            RemoveHandler SmsText7_1.TextChanged, AddressOf SmsText7_1_TextChanged
            RemoveHandler SmsText7_2.TextChanged, AddressOf SmsText7_2_TextChanged
            RemoveHandler SmsText8_1.TextChanged, AddressOf SmsText8_1_TextChanged
            RemoveHandler SmsText8_2.TextChanged, AddressOf SmsText8_2_TextChanged
            ' The eight Preall selectors use SelectedIndexChanged instead of a Checked or Text
            ' event. Assigning a selected index from code raises it too, so they are detached
            ' together with the other input controls.
            RemoveHandler Preall_1.SelectedIndexChanged, AddressOf Preall_1_SelectedIndexChanged
            RemoveHandler Preall_2.SelectedIndexChanged, AddressOf Preall_2_SelectedIndexChanged
            RemoveHandler Preall_3.SelectedIndexChanged, AddressOf Preall_3_SelectedIndexChanged
            RemoveHandler Preall_4.SelectedIndexChanged, AddressOf Preall_4_SelectedIndexChanged
            RemoveHandler Preall_5.SelectedIndexChanged, AddressOf Preall_5_SelectedIndexChanged
            RemoveHandler Preall_6.SelectedIndexChanged, AddressOf Preall_6_SelectedIndexChanged
            RemoveHandler Preall_7.SelectedIndexChanged, AddressOf Preall_7_SelectedIndexChanged
            RemoveHandler Preall_8.SelectedIndexChanged, AddressOf Preall_8_SelectedIndexChanged
        Else  'uscite
            ' The False branch covers only the two output groups, each with five controls in the
            ' order Impuls, Temp, Timer, ONOF, Squillo. The True branch is not touched, so input
            ' handlers attached before this call stay attached.
            RemoveHandler Impuls_1.CheckedChanged, AddressOf Impuls_1_CheckedChanged
            RemoveHandler Temp_1.CheckedChanged, AddressOf Temp_1_CheckedChanged
            ' Timer1 and Timer2 are wired through SelectedIndexChanged, not CheckedChanged. When
            ' adding another control of the same kind to a group, check which event it exposes
            ' before copying a neighbouring line.
            RemoveHandler Timer1.SelectedIndexChanged, AddressOf Timer1_SelectedIndexChanged
            RemoveHandler ONOF_1.CheckedChanged, AddressOf ONOF_1_CheckedChanged
            RemoveHandler Squillo_1.CheckedChanged, AddressOf Squillo_1_CheckedChanged
            RemoveHandler Impuls_2.CheckedChanged, AddressOf Impuls_2_CheckedChanged
            RemoveHandler Temp_2.CheckedChanged, AddressOf Temp_2_CheckedChanged
            RemoveHandler Timer2.SelectedIndexChanged, AddressOf Timer2_SelectedIndexChanged
            RemoveHandler ONOF_2.CheckedChanged, AddressOf ONOF_2_CheckedChanged
            RemoveHandler Squillo_2.CheckedChanged, AddressOf Squillo_2_CheckedChanged
            ' Stato_Set_ripeti_rel2 has no group-1 counterpart and is the eleventh control of this
            ' set. It must appear in the matching Else branch of Add_cambio_parametri as well.
            RemoveHandler Stato_Set_ripeti_rel2.CheckedChanged, AddressOf Stato_Set_ripeti_rel2_CheckedChanged
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Remove_cambio_parametri line for line. Each AddHandler appends a new subscription
    ''' even when the same method is already attached. For example, calling this twice with True and
    ''' no Remove in between makes Fonia_1_CheckedChanged run twice per change of Fonia_1. One later
    ''' Remove with True drops only one of the two subscriptions, so it would still run once while
    ''' supposedly detached.
    ''' </summary>
    Private Sub Add_cambio_parametri(ByVal Ingressi As Boolean)
        ' The control order follows the Remove list so that the two methods can be checked side by
        ' side. Any control added to or taken from one list needs the same change in the other.
        If Ingressi Then    'ingressi
            ' Attaching a handler does not raise the event, so values set while detached are never
            ' reported to these handlers afterwards. They only see changes made after this point.
            AddHandler Fonia_1.CheckedChanged, AddressOf Fonia_1_CheckedChanged
            AddHandler Sms_1.CheckedChanged, AddressOf Sms_1_CheckedChanged
            AddHandler Uscita1_1.CheckedChanged, AddressOf Uscita1_1CheckedChanged
            AddHandler Uscita2_1.CheckedChanged, AddressOf Uscita2_1CheckedChanged
            AddHandler Settore1_1.CheckedChanged, AddressOf Settore1_1CheckedChanged
            AddHandler Settore1_2.CheckedChanged, AddressOf Settore1_2CheckedChanged
            AddHandler Settore1_3.CheckedChanged, AddressOf Settore1_3CheckedChanged
            AddHandler Settore1_4.CheckedChanged, AddressOf Settore1_4CheckedChanged
            AddHandler Commutato_1.CheckedChanged, AddressOf Commutato_1_CheckedChanged
            AddHandler Bilanciato_1.CheckedChanged, AddressOf Bilanciato_1_CheckedChanged
            AddHandler Analogico_1.CheckedChanged, AddressOf Analogico_1_CheckedChanged
            ' Group 2 reattached in the same eleven-control order as in the Remove list.
            AddHandler Fonia_2.CheckedChanged, AddressOf Fonia_2_CheckedChanged
            AddHandler Sms_2.CheckedChanged, AddressOf Sms_2_CheckedChanged
            AddHandler Uscita1_2.CheckedChanged, AddressOf Uscita1_2CheckedChanged
            AddHandler Uscita2_2.CheckedChanged, AddressOf Uscita2_2CheckedChanged
            AddHandler Settore2_1.CheckedChanged, AddressOf Settore2_1CheckedChanged
            AddHandler Settore2_2.CheckedChanged, AddressOf Settore2_2CheckedChanged
            AddHandler Settore2_3.CheckedChanged, AddressOf Settore2_3CheckedChanged
            AddHandler Settore2_4.CheckedChanged, AddressOf Settore2_4CheckedChanged
            AddHandler Commutato_2.CheckedChanged, AddressOf Commutato_2_CheckedChanged
            AddHandler Bilanciato_2.CheckedChanged, AddressOf Bilanciato_2_CheckedChanged
            AddHandler Analogico_2.CheckedChanged, AddressOf Analogico_2_CheckedChanged
            AddHandler Fonia_3.CheckedChanged, AddressOf Fonia_3_CheckedChanged
            AddHandler Sms_3.CheckedChanged, AddressOf Sms_3_CheckedChanged
            AddHandler Uscita1_3.CheckedChanged, AddressOf Uscita1_3CheckedChanged
            AddHandler Uscita2_3.CheckedChanged, AddressOf Uscita2_3CheckedChanged
            AddHandler Settore3_1.CheckedChanged, AddressOf Settore3_1CheckedChanged
            AddHandler Settore3_2.CheckedChanged, AddressOf Settore3_2CheckedChanged
            AddHandler Settore3_3.CheckedChanged, AddressOf Settore3_3CheckedChanged
            AddHandler Settore3_4.CheckedChanged, AddressOf Settore3_4CheckedChanged
            AddHandler Commutato_3.CheckedChanged, AddressOf Commutato_3_CheckedChanged
            AddHandler Bilanciato_3.CheckedChanged, AddressOf Bilanciato_3_CheckedChanged
            AddHandler Analogico_3.CheckedChanged, AddressOf Analogico_3_CheckedChanged
            AddHandler Fonia_4.CheckedChanged, AddressOf Fonia_4_CheckedChanged
            AddHandler Sms_4.CheckedChanged, AddressOf Sms_4_CheckedChanged
            AddHandler Uscita1_4.CheckedChanged, AddressOf Uscita1_4CheckedChanged
            AddHandler Uscita2_4.CheckedChanged, AddressOf Uscita2_4CheckedChanged
            AddHandler Settore4_1.CheckedChanged, AddressOf Settore4_1CheckedChanged
            AddHandler Settore4_2.CheckedChanged, AddressOf Settore4_2CheckedChanged
            AddHandler Settore4_3.CheckedChanged, AddressOf Settore4_3CheckedChanged
            AddHandler Settore4_4.CheckedChanged, AddressOf Settore4_4CheckedChanged
            AddHandler Commutato_4.CheckedChanged, AddressOf Commutato_4_CheckedChanged
            AddHandler Bilanciato_4.CheckedChanged, AddressOf Bilanciato_4_CheckedChanged
            AddHandler Analogico_4.CheckedChanged, AddressOf Analogico_4_CheckedChanged
            AddHandler Fonia_5.CheckedChanged, AddressOf Fonia_5_CheckedChanged
            AddHandler Sms_5.CheckedChanged, AddressOf Sms_5_CheckedChanged
            AddHandler Uscita1_5.CheckedChanged, AddressOf Uscita1_5CheckedChanged
            AddHandler Uscita2_5.CheckedChanged, AddressOf Uscita2_5CheckedChanged
            AddHandler Settore5_1.CheckedChanged, AddressOf Settore5_1CheckedChanged
            AddHandler Settore5_2.CheckedChanged, AddressOf Settore5_2CheckedChanged
            AddHandler Settore5_3.CheckedChanged, AddressOf Settore5_3CheckedChanged
            AddHandler Settore5_4.CheckedChanged, AddressOf Settore5_4CheckedChanged
            AddHandler Commutato_5.CheckedChanged, AddressOf Commutato_5_CheckedChanged
            AddHandler Bilanciato_5.CheckedChanged, AddressOf Bilanciato_5_CheckedChanged
            AddHandler Analogico_5.CheckedChanged, AddressOf Analogico_5_CheckedChanged
            AddHandler Fonia_6.CheckedChanged, AddressOf Fonia_6_CheckedChanged
            AddHandler Sms_6.CheckedChanged, AddressOf Sms_6_CheckedChanged
            AddHandler Uscita1_6.CheckedChanged, AddressOf Uscita1_6CheckedChanged
            AddHandler Uscita2_6.CheckedChanged, AddressOf Uscita2_6CheckedChanged
            AddHandler Settore6_1.CheckedChanged, AddressOf Settore6_1CheckedChanged
            AddHandler Settore6_2.CheckedChanged, AddressOf Settore6_2CheckedChanged
            AddHandler Settore6_3.CheckedChanged, AddressOf Settore6_3CheckedChanged
            AddHandler Settore6_4.CheckedChanged, AddressOf Settore6_4CheckedChanged
            AddHandler Commutato_6.CheckedChanged, AddressOf Commutato_6_CheckedChanged
            AddHandler Bilanciato_6.CheckedChanged, AddressOf Bilanciato_6_CheckedChanged
            AddHandler Analogico_6.CheckedChanged, AddressOf Analogico_6_CheckedChanged
            AddHandler Fonia_7.CheckedChanged, AddressOf Fonia_7_CheckedChanged
            AddHandler Sms_7.CheckedChanged, AddressOf Sms_7_CheckedChanged
            AddHandler Uscita1_7.CheckedChanged, AddressOf Uscita1_7CheckedChanged
            AddHandler Uscita2_7.CheckedChanged, AddressOf Uscita2_7CheckedChanged
            AddHandler Settore7_1.CheckedChanged, AddressOf Settore7_1CheckedChanged
            AddHandler Settore7_2.CheckedChanged, AddressOf Settore7_2CheckedChanged
            AddHandler Settore7_3.CheckedChanged, AddressOf Settore7_3CheckedChanged
            AddHandler Settore7_4.CheckedChanged, AddressOf Settore7_4CheckedChanged
            AddHandler Commutato_7.CheckedChanged, AddressOf Commutato_7_CheckedChanged
            AddHandler Bilanciato_7.CheckedChanged, AddressOf Bilanciato_7_CheckedChanged
            AddHandler Analogico_7.CheckedChanged, AddressOf Analogico_7_CheckedChanged
            ' Group 8, the last of the eight input groups, closes the 88 CheckedChanged
            ' subscriptions of the True branch.
            AddHandler Fonia_8.CheckedChanged, AddressOf Fonia_8_CheckedChanged
            AddHandler Sms_8.CheckedChanged, AddressOf Sms_8_CheckedChanged
            AddHandler Uscita1_8.CheckedChanged, AddressOf Uscita1_8CheckedChanged
            AddHandler Uscita2_8.CheckedChanged, AddressOf Uscita2_8CheckedChanged
            AddHandler Settore8_1.CheckedChanged, AddressOf Settore8_1CheckedChanged
            AddHandler Settore8_2.CheckedChanged, AddressOf Settore8_2CheckedChanged
            AddHandler Settore8_3.CheckedChanged, AddressOf Settore8_3CheckedChanged
            AddHandler Settore8_4.CheckedChanged, AddressOf Settore8_4CheckedChanged
            AddHandler Commutato_8.CheckedChanged, AddressOf Commutato_8_CheckedChanged
            AddHandler Bilanciato_8.CheckedChanged, AddressOf Bilanciato_8_CheckedChanged
            AddHandler Analogico_8.CheckedChanged, AddressOf Analogico_8_CheckedChanged

            ' Sheet SMS
            AddHandler SmsText1_1.TextChanged, AddressOf SmsText1_1_TextChanged
            ' The SMS text pairs are reattached in the same group-by-group order used when
            ' removing them. From here on, each later edit of any of the sixteen boxes runs its
            ' TextChanged handler once, provided the count of Add and Remove calls stays balanced.
            AddHandler SmsText1_2.TextChanged, AddressOf SmsText1_2_TextChanged
            AddHandler SmsText2_1.TextChanged, AddressOf SmsText2_1_TextChanged
            AddHandler SmsText2_2.TextChanged, AddressOf SmsText2_2_TextChanged
            AddHandler SmsText3_1.TextChanged, AddressOf SmsText3_1_TextChanged
            AddHandler SmsText3_2.TextChanged, AddressOf SmsText3_2_TextChanged
            AddHandler SmsText4_1.TextChanged, AddressOf SmsText4_1_TextChanged
            AddHandler SmsText4_2.TextChanged, AddressOf SmsText4_2_TextChanged
            AddHandler SmsText5_1.TextChanged, AddressOf SmsText5_1_TextChanged
            AddHandler SmsText5_2.TextChanged, AddressOf SmsText5_2_TextChanged
            AddHandler SmsText6_1.TextChanged, AddressOf SmsText6_1_TextChanged
            AddHandler SmsText6_2.TextChanged, AddressOf SmsText6_2_TextChanged
            AddHandler SmsText7_1.TextChanged, AddressOf SmsText7_1_TextChanged
            AddHandler SmsText7_2.TextChanged, AddressOf SmsText7_2_TextChanged
            AddHandler SmsText8_1.TextChanged, AddressOf SmsText8_1_TextChanged
            AddHandler SmsText8_2.TextChanged, AddressOf SmsText8_2_TextChanged
            ' Preall_1 to Preall_8 are reattached last in the True branch. As with the other
            ' controls, an index chosen in code before this line does not call
            ' Preall_n_SelectedIndexChanged when the handler comes back.
            AddHandler Preall_1.SelectedIndexChanged, AddressOf Preall_1_SelectedIndexChanged
            AddHandler Preall_2.SelectedIndexChanged, AddressOf Preall_2_SelectedIndexChanged
            AddHandler Preall_3.SelectedIndexChanged, AddressOf Preall_3_SelectedIndexChanged
            AddHandler Preall_4.SelectedIndexChanged, AddressOf Preall_4_SelectedIndexChanged
            AddHandler Preall_5.SelectedIndexChanged, AddressOf Preall_5_SelectedIndexChanged
            AddHandler Preall_6.SelectedIndexChanged, AddressOf Preall_6_SelectedIndexChanged
            AddHandler Preall_7.SelectedIndexChanged, AddressOf Preall_7_SelectedIndexChanged
            AddHandler Preall_8.SelectedIndexChanged, AddressOf Preall_8_SelectedIndexChanged
        Else ' uscite
            ' Reattaches the two output groups and Stato_Set_ripeti_rel2 only. The input groups
            ' are not affected by a call with False.
            AddHandler Impuls_1.CheckedChanged, AddressOf Impuls_1_CheckedChanged
            AddHandler Temp_1.CheckedChanged, AddressOf Temp_1_CheckedChanged
            ' Timer1 gets its SelectedIndexChanged handler back here. A Timer1 selection made
            ' while it was detached is not reported to Timer1_SelectedIndexChanged afterwards.
            AddHandler Timer1.SelectedIndexChanged, AddressOf Timer1_SelectedIndexChanged
            AddHandler ONOF_1.CheckedChanged, AddressOf ONOF_1_CheckedChanged
            AddHandler Squillo_1.CheckedChanged, AddressOf Squillo_1_CheckedChanged
            AddHandler Impuls_2.CheckedChanged, AddressOf Impuls_2_CheckedChanged
            AddHandler Temp_2.CheckedChanged, AddressOf Temp_2_CheckedChanged
            AddHandler Timer2.SelectedIndexChanged, AddressOf Timer2_SelectedIndexChanged
            AddHandler ONOF_2.CheckedChanged, AddressOf ONOF_2_CheckedChanged
            AddHandler Squillo_2.CheckedChanged, AddressOf Squillo_2_CheckedChanged
            ' Stato_Set_ripeti_rel2 is reattached last, which matches its place at the end of the
            ' Remove list.
            AddHandler Stato_Set_ripeti_rel2.CheckedChanged, AddressOf Stato_Set_ripeti_rel2_CheckedChanged
        End If
    End Sub


#End Region

End Class
