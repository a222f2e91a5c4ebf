' Controls which parts of the station form can be used and resets its fields. The selected device
' model decides which tab pages are enabled and, through bit masks, which per-channel name, label
' and unit controls are active. HabilModel first restores a default tab layout, then matches the
' model combo's text and passes one mask per channel family to Enable_Mask, where bit n of a mask
' governs channel n of that family. ClearForm blanks text boxes, check boxes, the date picker and
' lists, and leaves enabled states as Enable_Mask last set them. The edit button enters edit mode
' only when a station name is set.
Option Strict Off
Option Explicit On

Partial Friend Class Estaciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enables or disables one channel per bit. Bit n (value 2^n) of each argument switches channel
    ''' n of that family on when set and off when clear, and every examined channel is written both
    ''' ways, so the result never depends on the previous state. Example: Digital = 511 (&amp;H1FF)
    ''' enables digital channels 0–8 and disables 9–15. Bits above a family's last control are
    ''' ignored, so a negative value such as -1, with all bits set, enables every channel of that
    ''' family.
    ''' </summary>
    Private Sub Enable_Mask(ByVal Digital As Integer, ByVal Flow As Integer, ByVal Analog As Integer, ByVal Probe As Integer, ByVal Math As Integer, ByVal Aux As Integer)

        ' Each test relies on Option Strict Off. The Integer result of And is converted implicitly
        ' to Boolean, and any nonzero value counts as True; Option Strict On would reject this
        ' conversion.
        If Digital And &H1 Then
            _LabelED_0.Enabled = True
            _ED_Name_0.Enabled = True
        Else
            _LabelED_0.Enabled = False
            _ED_Name_0.Enabled = False
        End If
        If Digital And &H2 Then
            _LabelED_1.Enabled = True
            _ED_Name_1.Enabled = True
        Else
            _LabelED_1.Enabled = False
            _ED_Name_1.Enabled = False
        End If
        If Digital And &H4 Then
            _LabelED_2.Enabled = True
            _ED_Name_2.Enabled = True
        Else
            _LabelED_2.Enabled = False
            _ED_Name_2.Enabled = False
        End If
        If Digital And &H8 Then
            _LabelED_3.Enabled = True
            _ED_Name_3.Enabled = True
        Else
            _LabelED_3.Enabled = False
            _ED_Name_3.Enabled = False
        End If
        If Digital And &H10 Then
            _LabelED_4.Enabled = True
            _ED_Name_4.Enabled = True
        Else
            _LabelED_4.Enabled = False
            _ED_Name_4.Enabled = False
        End If
        If Digital And &H20 Then
            _LabelED_5.Enabled = True
            _ED_Name_5.Enabled = True
        Else
            _LabelED_5.Enabled = False
            _ED_Name_5.Enabled = False
        End If
        If Digital And &H40 Then
            _LabelED_6.Enabled = True
            _ED_Name_6.Enabled = True
        Else
            _LabelED_6.Enabled = False
            _ED_Name_6.Enabled = False
        End If
        If Digital And &H80 Then
            _LabelED_7.Enabled = True
            _ED_Name_7.Enabled = True
        Else
            _LabelED_7.Enabled = False
            _ED_Name_7.Enabled = False
        End If

        ' Digital and flow masks use all 16 low bits, &H1 through &H8000. A mask of 255 therefore
        ' enables channels 0–7 and explicitly disables channels 8–15.
        If Digital And &H100 Then
            _LabelED_8.Enabled = True
            _ED_Name_8.Enabled = True
        Else
            _LabelED_8.Enabled = False
            _ED_Name_8.Enabled = False
        End If
        If Digital And &H200 Then
            _LabelED_9.Enabled = True
            _ED_Name_9.Enabled = True
        Else
            _LabelED_9.Enabled = False
            _ED_Name_9.Enabled = False
        End If
        If Digital And &H400 Then
            _LabelED_10.Enabled = True
            _ED_Name_10.Enabled = True
        Else
            _LabelED_10.Enabled = False
            _ED_Name_10.Enabled = False
        End If
        If Digital And &H800 Then
            _LabelED_11.Enabled = True
            _ED_Name_11.Enabled = True
        Else
            _LabelED_11.Enabled = False
            _ED_Name_11.Enabled = False
        End If
        If Digital And &H1000 Then
            _LabelED_12.Enabled = True
            _ED_Name_12.Enabled = True
        Else
            _LabelED_12.Enabled = False
            _ED_Name_12.Enabled = False
        End If
        If Digital And &H2000 Then
            _LabelED_13.Enabled = True
            _ED_Name_13.Enabled = True
        Else
            _LabelED_13.Enabled = False
            _ED_Name_13.Enabled = False
        End If
        If Digital And &H4000 Then
            _LabelED_14.Enabled = True
            _ED_Name_14.Enabled = True
        Else
            _LabelED_14.Enabled = False
            _ED_Name_14.Enabled = False
        End If
        If Digital And &H8000 Then
            _LabelED_15.Enabled = True
            _ED_Name_15.Enabled = True
        Else
            _LabelED_15.Enabled = False
            _ED_Name_15.Enabled = False
        End If
        ' Flow, analog, aux, probe and math channels each toggle a third unit label along with the
        ' caption and name box. Digital channels have no unit label here.
        If Flow And &H1 Then
            _LabelFL_0.Enabled = True
            _FL_Name_0.Enabled = True
            _LabelUnit_FL0.Enabled = True
        Else
            _LabelFL_0.Enabled = False
            _FL_Name_0.Enabled = False
            _LabelUnit_FL0.Enabled = False
        End If
        If Flow And &H2 Then
            _LabelFL_1.Enabled = True
            _FL_Name_1.Enabled = True
            _LabelUnit_FL1.Enabled = True
        Else
            _LabelFL_1.Enabled = False
            _FL_Name_1.Enabled = False
            _LabelUnit_FL1.Enabled = False
        End If
        If Flow And &H4 Then
            _LabelFL_2.Enabled = True
            _FL_Name_2.Enabled = True
            _LabelUnit_FL2.Enabled = True
        Else
            _LabelFL_2.Enabled = False
            _FL_Name_2.Enabled = False
            _LabelUnit_FL2.Enabled = False
        End If
        If Flow And &H8 Then
            _LabelFL_3.Enabled = True
            _FL_Name_3.Enabled = True
            _LabelUnit_FL3.Enabled = True
        Else
            _LabelFL_3.Enabled = False
            _FL_Name_3.Enabled = False
            _LabelUnit_FL3.Enabled = False
        End If
        If Flow And &H10 Then
            _LabelFL_4.Enabled = True
            _FL_Name_4.Enabled = True
            _LabelUnit_FL4.Enabled = True
        Else
            _LabelFL_4.Enabled = False
            _FL_Name_4.Enabled = False
            _LabelUnit_FL4.Enabled = False
        End If
        If Flow And &H20 Then
            _LabelFL_5.Enabled = True
            _FL_Name_5.Enabled = True
            _LabelUnit_FL5.Enabled = True
        Else
            _LabelFL_5.Enabled = False
            _FL_Name_5.Enabled = False
            _LabelUnit_FL5.Enabled = False
        End If
        If Flow And &H40 Then
            _LabelFL_6.Enabled = True
            _FL_Name_6.Enabled = True
            _LabelUnit_FL6.Enabled = True
        Else
            _LabelFL_6.Enabled = False
            _FL_Name_6.Enabled = False
            _LabelUnit_FL6.Enabled = False
        End If
        If Flow And &H80 Then
            _LabelFL_7.Enabled = True
            _FL_Name_7.Enabled = True
            _LabelUnit_FL7.Enabled = True
        Else
            _LabelFL_7.Enabled = False
            _FL_Name_7.Enabled = False
            _LabelUnit_FL7.Enabled = False
        End If

        If Flow And &H100 Then
            _LabelFL_8.Enabled = True
            _FL_Name_8.Enabled = True
            _LabelUnit_FL8.Enabled = True
        Else
            _LabelFL_8.Enabled = False
            _FL_Name_8.Enabled = False
            _LabelUnit_FL8.Enabled = False
        End If
        If Flow And &H200 Then
            _LabelFL_9.Enabled = True
            _FL_Name_9.Enabled = True
            _LabelUnit_FL9.Enabled = True
        Else
            _LabelFL_9.Enabled = False
            _FL_Name_9.Enabled = False
            _LabelUnit_FL9.Enabled = False
        End If
        If Flow And &H400 Then
            _LabelFL_10.Enabled = True
            _FL_Name_10.Enabled = True
            _LabelUnit_FL10.Enabled = True
        Else
            _LabelFL_10.Enabled = False
            _FL_Name_10.Enabled = False
            _LabelUnit_FL10.Enabled = False
        End If
        If Flow And &H800 Then
            _LabelFL_11.Enabled = True
            _FL_Name_11.Enabled = True
            _LabelUnit_FL11.Enabled = True
        Else
            _LabelFL_11.Enabled = False
            _FL_Name_11.Enabled = False
            _LabelUnit_FL11.Enabled = False
        End If
        If Flow And &H1000 Then
            _LabelFL_12.Enabled = True
            _FL_Name_12.Enabled = True
            _LabelUnit_FL12.Enabled = True
        Else
            _LabelFL_12.Enabled = False
            _FL_Name_12.Enabled = False
            _LabelUnit_FL12.Enabled = False
        End If
        If Flow And &H2000 Then
            _LabelFL_13.Enabled = True
            _FL_Name_13.Enabled = True
            _LabelUnit_FL13.Enabled = True
        Else
            _LabelFL_13.Enabled = False
            _FL_Name_13.Enabled = False
            _LabelUnit_FL13.Enabled = False
        End If
        If Flow And &H4000 Then
            _LabelFL_14.Enabled = True
            _FL_Name_14.Enabled = True
            _LabelUnit_FL14.Enabled = True
        Else
            _LabelFL_14.Enabled = False
            _FL_Name_14.Enabled = False
            _LabelUnit_FL14.Enabled = False
        End If
        If Flow And &H8000 Then
            _LabelFL_15.Enabled = True
            _FL_Name_15.Enabled = True
            _LabelUnit_FL15.Enabled = True
        Else
            _LabelFL_15.Enabled = False
            _FL_Name_15.Enabled = False
            _LabelUnit_FL15.Enabled = False
        End If
        ' Only bits 0–7 of Analog are examined, so analog channels 8 and up, if any exist, are not
        ' touched by this method.
        If Analog And &H1 Then
            _LabelEA_0.Enabled = True
            _EA_Name_0.Enabled = True
            _LabelUnit_EA0.Enabled = True
        Else
            _LabelEA_0.Enabled = False
            _EA_Name_0.Enabled = False
            _LabelUnit_EA0.Enabled = False
        End If
        If Analog And &H2 Then
            _LabelEA_1.Enabled = True
            _EA_Name_1.Enabled = True
            _LabelUnit_EA1.Enabled = True
        Else
            _LabelEA_1.Enabled = False
            _EA_Name_1.Enabled = False
            _LabelUnit_EA1.Enabled = False
        End If
        If Analog And &H4 Then
            _LabelEA_2.Enabled = True
            _EA_Name_2.Enabled = True
            _LabelUnit_EA2.Enabled = True
        Else
            _LabelEA_2.Enabled = False
            _EA_Name_2.Enabled = False
            _LabelUnit_EA2.Enabled = False
        End If
        If Analog And &H8 Then
            _LabelEA_3.Enabled = True
            _EA_Name_3.Enabled = True
            _LabelUnit_EA3.Enabled = True
        Else
            _LabelEA_3.Enabled = False
            _EA_Name_3.Enabled = False
            _LabelUnit_EA3.Enabled = False
        End If
        If Analog And &H10 Then
            _LabelEA_4.Enabled = True
            _EA_Name_4.Enabled = True
            _LabelUnit_EA4.Enabled = True
        Else
            _LabelEA_4.Enabled = False
            _EA_Name_4.Enabled = False
            _LabelUnit_EA4.Enabled = False
        End If
        If Analog And &H20 Then
            _LabelEA_5.Enabled = True
            _EA_Name_5.Enabled = True
            _LabelUnit_EA5.Enabled = True
        Else
            _LabelEA_5.Enabled = False
            _EA_Name_5.Enabled = False
            _LabelUnit_EA5.Enabled = False
        End If
        If Analog And &H40 Then
            _LabelEA_6.Enabled = True
            _EA_Name_6.Enabled = True
            _LabelUnit_EA6.Enabled = True
        Else
            _LabelEA_6.Enabled = False
            _EA_Name_6.Enabled = False
            _LabelUnit_EA6.Enabled = False
        End If
        If Analog And &H80 Then
            _LabelEA_7.Enabled = True
            _EA_Name_7.Enabled = True
            _LabelUnit_EA7.Enabled = True
        Else
            _LabelEA_7.Enabled = False
            _EA_Name_7.Enabled = False
            _LabelUnit_EA7.Enabled = False
        End If
        ' Aux, Probe and Math examine only bits 0–3. A value of 15 enables all four channels, and
        ' 0 disables all four.
        If Aux And &H1 Then
            _LabelAUX_0.Enabled = True
            _AUX_Name_0.Enabled = True
            _LabelUnit_AUX0.Enabled = True
        Else
            _LabelAUX_0.Enabled = False
            _AUX_Name_0.Enabled = False
            _LabelUnit_AUX0.Enabled = False
        End If
        If Aux And &H2 Then
            _LabelAUX_1.Enabled = True
            _AUX_Name_1.Enabled = True
            _LabelUnit_AUX1.Enabled = True
        Else
            _LabelAUX_1.Enabled = False
            _AUX_Name_1.Enabled = False
            _LabelUnit_AUX1.Enabled = False
        End If
        If Aux And &H4 Then
            _LabelAUX_2.Enabled = True
            _AUX_Name_2.Enabled = True
            _LabelUnit_AUX2.Enabled = True
        Else
            _LabelAUX_2.Enabled = False
            _AUX_Name_2.Enabled = False
            _LabelUnit_AUX2.Enabled = False
        End If
        If Aux And &H8 Then
            _LabelAUX_3.Enabled = True
            _AUX_Name_3.Enabled = True
            _LabelUnit_AUX3.Enabled = True
        Else
            _LabelAUX_3.Enabled = False
            _AUX_Name_3.Enabled = False
            _LabelUnit_AUX3.Enabled = False
        End If

        ' Probe channel labels are named without an underscore before the index, unlike the other
        ' families. The names must be kept exactly as the designer declares them.
        If Probe And &H1 Then
            _LabelSND0.Enabled = True
            _SND_Name_0.Enabled = True
            _LabelUnit_SND0.Enabled = True
        Else
            _LabelSND0.Enabled = False
            _SND_Name_0.Enabled = False
            _LabelUnit_SND0.Enabled = False
        End If
        If Probe And &H2 Then
            _LabelSND1.Enabled = True
            _SND_Name_1.Enabled = True
            _LabelUnit_SND1.Enabled = True
        Else
            _LabelSND1.Enabled = False
            _SND_Name_1.Enabled = False
            _LabelUnit_SND1.Enabled = False
        End If
        If Probe And &H4 Then
            _LabelSND2.Enabled = True
            _SND_Name_2.Enabled = True
            _LabelUnit_SND2.Enabled = True
        Else
            _LabelSND2.Enabled = False
            _SND_Name_2.Enabled = False
            _LabelUnit_SND2.Enabled = False
        End If
        If Probe And &H8 Then
            _LabelSND3.Enabled = True
            _SND_Name_3.Enabled = True
            _LabelUnit_SND3.Enabled = True
        Else
            _LabelSND3.Enabled = False
            _SND_Name_3.Enabled = False
            _LabelUnit_SND3.Enabled = False
        End If

        ' Math is the last family handled. MODBUS name controls get no mask at all, so their
        ' availability depends only on the MODBUS tab being enabled.
        If Math And &H1 Then
            _LabelMath_0.Enabled = True
            _MATH_Name_0.Enabled = True
            _LabelUnit_Math0.Enabled = True
        Else
            _LabelMath_0.Enabled = False
            _MATH_Name_0.Enabled = False
            _LabelUnit_Math0.Enabled = False
        End If
        If Math And &H2 Then
            _LabelMath_1.Enabled = True
            _MATH_Name_1.Enabled = True
            _LabelUnit_Math1.Enabled = True
        Else
            _LabelMath_1.Enabled = False
            _MATH_Name_1.Enabled = False
            _LabelUnit_Math1.Enabled = False
        End If
        If Math And &H4 Then
            _LabelMath_2.Enabled = True
            _MATH_Name_2.Enabled = True
            _LabelUnit_Math2.Enabled = True
        Else
            _LabelMath_2.Enabled = False
            _MATH_Name_2.Enabled = False
            _LabelUnit_Math2.Enabled = False
        End If
        If Math And &H8 Then
            _LabelMath_3.Enabled = True
            _MATH_Name_3.Enabled = True
            _LabelUnit_Math3.Enabled = True
        Else
            _LabelMath_3.Enabled = False
            _MATH_Name_3.Enabled = False
            _LabelUnit_Math3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the layout for the model chosen in ComboModelo. It resets the tab pages to a
    ''' default, then lets at most one Case adjust tabs and call Enable_Mask. If the text matches no
    ''' Case, only the tab reset happens and the channel controls keep whatever state Enable_Mask
    ''' set before.
    ''' </summary>
    Private Sub HabilModel()

        ' The default is reapplied on every call, so switching away from a model that changed the
        ' tabs, such as TCR200 or the sums entry, restores the normal layout before the new model
        ' is applied.
        SSTab.TabPages("Principal").Enabled = True
        SSTab.TabPages("E_Digitales").Enabled = True
        SSTab.TabPages("E_Analogicas").Enabled = True
        SSTab.TabPages("Vistas").Enabled = True
        ' MODBUS and Sumas start disabled here. Each is enabled again only by its own Case below.
        SSTab.TabPages("MODBUS").Enabled = False
        SSTab.TabPages("Sumas").Enabled = False

        ' An item must be selected: a Nothing SelectedItem makes ToString throw. Cases are checked
        ' in order, so if two alias constants held the same text, the first matching Case would
        ' win.
        Select Case ComboModelo.SelectedItem.ToString
            Case Globales.NEMOS_ALIAS
                SSTab.SelectTab("Principal")
                ' 255,255,15,0,15,15 gives 8 digital, 8 flow, 4 analog, no probe, 4 math and 4 aux
                ' channels.
                Enable_Mask(255, 255, 15, 0, 15, 15)
            Case Globales.NEMOS_LQ_ALIAS
                SSTab.SelectTab("Principal")
                Enable_Mask(15, 3, 0, 0, 15, 0)
            Case Globales.TCR200_ALIAS
                ' TCR200 is the only model whose Case enables the MODBUS tab. Its masks match the
                ' previous Case except that aux is 0.
                SSTab.TabPages("MODBUS").Enabled = True
                SSTab.SelectTab("Principal")
                Enable_Mask(255, 255, 15, 0, 15, 0)
            Case Globales.HERMES_LC2_ALIAS
                SSTab.SelectTab("Principal")
                ' 511 enables nine digital channels, 0–8, one more than the HERMES_LC1 Case below.
                ' Both Hermes Cases enable all four probe channels and no analog channels.
                Enable_Mask(511, 255, 0, 15, 15, 0)
            Case Globales.HERMES_LC1_ALIAS
                SSTab.SelectTab("Principal")
                Enable_Mask(255, 255, 0, 15, 15, 0)
            Case Globales.TCR120_ALIAS
                SSTab.SelectTab("Principal")
                ' Digital and analog only: flow, probe, math and aux are all disabled.
                Enable_Mask(255, 0, 15, 0, 0, 0)
            ' This entry is compared against the translated word, so the combo must hold the text
            ' from Lang.Translate for the same key. Otherwise the sums layout is never reached.
            Case Lang.Translate("Sumas")
                SSTab.SelectTab("Sumas")
                ' Every masked channel is turned off. The sums page then becomes the only enabled
                ' tab, reversing the default set above.
                Enable_Mask(0, 0, 0, 0, 0, 0)
                SSTab.TabPages("Sumas").Enabled = True
                SSTab.TabPages("Principal").Enabled = False
                SSTab.TabPages("E_Digitales").Enabled = False
                SSTab.TabPages("E_Analogicas").Enabled = False
                SSTab.TabPages("Vistas").Enabled = False

        End Select
    End Sub

    ''' <summary>
    ''' Resets the entry fields to blank for a fresh or reloaded station. It covers 16 digital
    ''' names, 16 flow name and unit pairs, and four pairs each for analog, aux, probe and math. It
    ''' also clears 32 MODBUS pairs, 0–31. It does not change Enabled, so HabilModel or Enable_Mask
    ''' decide which of the blanked controls can be edited.
    ''' </summary>
    Private Sub ClearForm()
        Nombre.Text = ""
        Grupo.Text = ""
        Phone.Text = ""
        Pass.Text = ""
        ' Check boxes are set through CheckState rather than Checked. Unchecked gives the same
        ' cleared result for both two-state and three-state boxes.
        DownloadLog.CheckState = System.Windows.Forms.CheckState.Unchecked
        DownloadMinMax.CheckState = System.Windows.Forms.CheckState.Unchecked
        UpdateIO.CheckState = System.Windows.Forms.CheckState.Unchecked
        RP_Auto.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckLun.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckMar.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckMie.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckJue.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckVie.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckSab.CheckState = System.Windows.Forms.CheckState.Unchecked
        CheckDom.CheckState = System.Windows.Forms.CheckState.Unchecked
        ' MinDate is turned into text, given a midnight time and parsed back with CDate. The
        ' picker therefore lands on its earliest allowed day at 00:00, which is inside its own
        ' range, so the assignment is accepted.
        DTPicker.Value = CDate(DTPicker.MinDate & " 00:00:00")
        _ED_Name_0.Text = ""
        _FL_Name_0.Text = ""
        _FL_Unit_0.Text = ""
        _ED_Name_1.Text = ""
        _FL_Name_1.Text = ""
        _FL_Unit_1.Text = ""
        _ED_Name_2.Text = ""
        _FL_Name_2.Text = ""
        _FL_Unit_2.Text = ""
        _ED_Name_3.Text = ""
        _FL_Name_3.Text = ""
        _FL_Unit_3.Text = ""
        _ED_Name_4.Text = ""
        _FL_Name_4.Text = ""
        _FL_Unit_4.Text = ""
        _ED_Name_5.Text = ""
        _FL_Name_5.Text = ""
        _FL_Unit_5.Text = ""
        _ED_Name_6.Text = ""
        _FL_Name_6.Text = ""
        _FL_Unit_6.Text = ""
        _ED_Name_7.Text = ""
        _FL_Name_7.Text = ""
        _FL_Unit_7.Text = ""
        _ED_Name_8.Text = ""
        _FL_Name_8.Text = ""
        _FL_Unit_8.Text = ""
        _ED_Name_9.Text = ""
        _FL_Name_9.Text = ""
        _FL_Unit_9.Text = ""
        _ED_Name_10.Text = ""
        _FL_Name_10.Text = ""
        _FL_Unit_10.Text = ""
        _ED_Name_11.Text = ""
        _FL_Name_11.Text = ""
        _FL_Unit_11.Text = ""
        _ED_Name_12.Text = ""
        _FL_Name_12.Text = ""
        _FL_Unit_12.Text = ""
        _ED_Name_13.Text = ""
        _FL_Name_13.Text = ""
        _FL_Unit_13.Text = ""
        _ED_Name_14.Text = ""
        _FL_Name_14.Text = ""
        _FL_Unit_14.Text = ""
        _ED_Name_15.Text = ""
        _FL_Name_15.Text = ""
        _FL_Unit_15.Text = ""
        _EA_Name_0.Text = ""
        _EA_Unit_0.Text = ""
        _EA_Name_1.Text = ""
        _EA_Unit_1.Text = ""
        _EA_Name_2.Text = ""
        _EA_Unit_2.Text = ""
        _EA_Name_3.Text = ""
        _EA_Unit_3.Text = ""
        _AUX_Name_0.Text = ""
        _AUX_Unit_0.Text = ""
        _AUX_Name_1.Text = ""
        _AUX_Unit_1.Text = ""
        _AUX_Name_2.Text = ""
        _AUX_Unit_2.Text = ""
        _AUX_Name_3.Text = ""
        _AUX_Unit_3.Text = ""
        _SND_Name_0.Text = ""
        _SND_Unit_0.Text = ""
        _SND_Name_1.Text = ""
        _SND_Unit_1.Text = ""
        _SND_Name_2.Text = ""
        _SND_Unit_2.Text = ""
        _SND_Name_3.Text = ""
        _SND_Unit_3.Text = ""
        _MATH_Name_0.Text = ""
        _MATH_Unit_0.Text = ""
        _MATH_Name_1.Text = ""
        _MATH_Unit_1.Text = ""
        _MATH_Name_2.Text = ""
        _MATH_Unit_2.Text = ""
        _MATH_Name_3.Text = ""
        _MATH_Unit_3.Text = ""
        ' MODBUS names and units are cleared for every model, even though the MODBUS tab is
        ' enabled only for TCR200. Stale values therefore cannot carry over when the model
        ' changes.
        _MB_Name_0.Text = ""
        _MB_Unit_0.Text = ""
        _MB_Name_1.Text = ""
        _MB_Unit_1.Text = ""
        _MB_Name_2.Text = ""
        _MB_Unit_2.Text = ""
        _MB_Name_3.Text = ""
        _MB_Unit_3.Text = ""
        _MB_Name_4.Text = ""
        _MB_Unit_4.Text = ""
        _MB_Name_5.Text = ""
        _MB_Unit_5.Text = ""
        _MB_Name_6.Text = ""
        _MB_Unit_6.Text = ""
        _MB_Name_7.Text = ""
        _MB_Unit_7.Text = ""
        _MB_Name_8.Text = ""
        _MB_Unit_8.Text = ""
        _MB_Name_9.Text = ""
        _MB_Unit_9.Text = ""
        _MB_Name_10.Text = ""
        _MB_Unit_10.Text = ""
        _MB_Name_11.Text = ""
        _MB_Unit_11.Text = ""
        _MB_Name_12.Text = ""
        _MB_Unit_12.Text = ""
        _MB_Name_13.Text = ""
        _MB_Unit_13.Text = ""
        _MB_Name_14.Text = ""
        _MB_Unit_14.Text = ""
        _MB_Name_15.Text = ""
        _MB_Unit_15.Text = ""
        _MB_Name_16.Text = ""
        _MB_Unit_16.Text = ""
        _MB_Name_17.Text = ""
        _MB_Unit_17.Text = ""
        _MB_Name_18.Text = ""
        _MB_Unit_18.Text = ""
        _MB_Name_19.Text = ""
        _MB_Unit_19.Text = ""
        _MB_Name_20.Text = ""
        _MB_Unit_20.Text = ""
        _MB_Name_21.Text = ""
        _MB_Unit_21.Text = ""
        _MB_Name_22.Text = ""
        _MB_Unit_22.Text = ""
        _MB_Name_23.Text = ""
        _MB_Unit_23.Text = ""
        _MB_Name_24.Text = ""
        _MB_Unit_24.Text = ""
        _MB_Name_25.Text = ""
        _MB_Unit_25.Text = ""
        _MB_Name_26.Text = ""
        _MB_Unit_26.Text = ""

        _MB_Name_27.Text = ""
        _MB_Unit_27.Text = ""
        _MB_Name_28.Text = ""
        _MB_Unit_28.Text = ""
        _MB_Name_29.Text = ""
        _MB_Unit_29.Text = ""
        _MB_Name_30.Text = ""
        _MB_Unit_30.Text = ""
        _MB_Name_31.Text = ""
        _MB_Unit_31.Text = ""

        ' Channel selections for views and SMS are list items rather than text, so they are
        ' emptied with Items.Clear.
        CanalesSeleccionadosVista.Items.Clear()
        CanalesSeleccionadosSMS.Items.Clear()

        ' Sum definitions are cleared last: their name, group and the list of summed items.
        SumaNombre.Text = ""
        SumaGrupo.Text = ""
        ListSuma.Items.Clear()

    End Sub

    ''' <summary>
    ''' Switches the form into station editing. The station must be chosen first. The edit mode is
    ''' entered before nueva_estacion is cleared, so EditStations runs while the flag still holds
    ''' its earlier value.
    ''' </summary>
    Private Sub EditBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EditBut.Click

        ' In Visual Basic, comparing a String with "" using = is also True when the string is
        ' Nothing. An unset Estacion therefore gets the same message.
        If Estacion = "" Then
            MsgBox(Lang.Translate("Seleccione la estación"))
            Exit Sub
        Else
            ' The flag is not changed on the early-exit path. It changes only after a station was
            ' selected and EditStations has returned.
            EditStations(True)
        End If

        ' Marks the current work as an edit of an existing station, not a new one.
        nueva_estacion = False
    End Sub

    ''' <summary>
    ''' Shared helper that reports whether s has no characters. It reads only Length, so a Nothing
    ''' argument throws instead of counting as empty.
    ''' </summary>
    Private Shared Function CadenaVacia(ByVal s As String) As Boolean
        'Comprueba si la cadena está vacia
        If s.Length = 0 Then
            ' Only a length of exactly 0 returns True. A string of spaces has a nonzero length and
            ' returns False.
            Return True
        Else
            Return False
        End If
    End Function

End Class
