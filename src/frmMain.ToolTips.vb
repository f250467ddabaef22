Imports SimpleUSB
Imports System.IO.StringReader

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Load_Tool_Tips
    Private Sub Load_Tool_Tips()


        ' Sets every hover text on the form. The general texts come first and the model and
        ' channel texts at the end replace some of them, because SetToolTip keeps only the last
        ' text given to a control. Keep that order when adding texts.
        ToolTip1.SetToolTip(chkShortAlertTone1_2, "When programmed for TX Alert Tone, the radio will transmit a short alert tone before each transmission.")

        ' One string is reused for each group of controls. Each group must assign it before its
        ' SetToolTip calls, or the group shows the previous group's text.
        Dim SToolTip As String

        ' The ToolTip shows embedded line breaks, so vbCrLf keeps these long texts in a narrow
        ' popup. Add breaks to new long texts the same way.
        SToolTip = "If the radio is programmed for Escalate operation, enable this feature to transmit the" & vbCrLf &
"escalated message on a 2nd Escalate Channel frequency. Radio will transmit the" & vbCrLf &
"escalated message on both the normal radio frequency and on the 2nd Escalate Channel frequency."
        ' chkEscalateEn gets a second, shorter text later in this general section. SetToolTip
        ' keeps only the last text for a control, so that later text is the one shown, and editing
        ' only this string changes nothing on screen.
        ToolTip1.SetToolTip(chkEscalateEn, SToolTip)

        SToolTip = "Sets the wait time between repeated messages once escalation has been reached."
        ToolTip1.SetToolTip(cmbTimeBetweenMsgESC, SToolTip)

        ' 25 kHz channel bandwidth with +/-5 kHz deviation. Only the second and third wideband
        ' boxes get this text here.
        SToolTip = "Optimizes the unit for wideband (25 kHz Bandwidth, +/-5 kHz deviation operation.)"
        ToolTip1.SetToolTip(chkWidebandINPUT_2, SToolTip)
        ToolTip1.SetToolTip(chkWidebandINPUT_3, SToolTip)

        SToolTip = "No ANI will be transmitted"
        ToolTip1.SetToolTip(rbANINone1_2, SToolTip)
        ToolTip1.SetToolTip(rbANINone1_2, SToolTip)

        SToolTip = "When programmed for TX Alert Tone, the radio will transmit an Alert Tone at a" & vbCrLf &
"high level at the beginning of each transmission."
        ToolTip1.SetToolTip(rbAlertToneHigh_2, SToolTip)

        SToolTip = "When programmed for TX Alert Tone, the radio will transmit an Alert Tone at a" & vbCrLf &
"high level at the beginning of each transmission."
        ToolTip1.SetToolTip(rbAlertToneLow_2, SToolTip)

        ' The text covers both states of the box. Checked allows field programming as the manual
        ' describes. Cleared means programming has to go through the programmer.
        SToolTip = "Allows field programming as described in the manual. If not selected, programming must be done" & vbCrLf &
"via the programmer."
        ToolTip1.SetToolTip(chkPTTProgEn, SToolTip)

        ' cmbEscMsgOn sets when the escalate message goes out, while cmbTimeBetweenMsgESC above
        ' sets the wait between repeats once escalation is reached. Keep the two texts distinct so
        ' users can tell the two combos apart.
        SToolTip = "Sets the schedule when the Escalate message will be transmitted."
        ToolTip1.SetToolTip(cmbEscMsgOn, SToolTip)

        ' These play and record buttons have PwrFail in their names but describe the Escalate
        ' message. The _2 suffix separates them from cmdPlayPwrFail and cmdRecPwrFail, which get
        ' the Power Fail texts further down.
        SToolTip = "Click to Play the Escalate message."
        ToolTip1.SetToolTip(cmdPlayPwrFail_2, SToolTip)

        SToolTip = "Click to Record the Escalate message."
        ToolTip1.SetToolTip(cmdRecPwrFail_2, SToolTip)

        ' rtbCustID takes free text that is stored in radio memory. The hint lists the kinds of
        ' identifiers a user may enter there.
        SToolTip = "Allows customer name, ID number or unit ID number to be stored in radio memory"
        ToolTip1.SetToolTip(rtbCustID, SToolTip)

        ' The read and write examples both start with the same four-character location form.
        ' Change both texts together if the entry format changes.
        SToolTip = "In the text box, enter the location to be written to. The data to be written." & vbCrLf & "Followed with Carriage Return . (ex. 000200010203…)"
        ToolTip1.SetToolTip(rbWriteEE, SToolTip)

        ' The read example is only the location part of the write example, because a read needs a
        ' location but no data after it.
        SToolTip = "Enter the location to be read. (ex. 0002)"
        ToolTip1.SetToolTip(rbReadEE, SToolTip)

        ' Changing the input count re-splits the recording time. That is why the text warns that
        ' stored messages must be re-recorded.
        SToolTip = "By changing this, the allotted time for each input is changed. If two inputs are" & vbCrLf &
        "selected, the allotted time for each input is 12 seconds. WARNING, If this is" & vbCrLf &
        "changed, any recorded input messages will have to be re-recorded."
        ' cmbNumInp and the four single/both boxes below both change how recording time is
        ' divided. Both texts carry the same re-record warning, so keep the two warnings in step.
        ToolTip1.SetToolTip(cmbNumInp, SToolTip)


        SToolTip = "By changing this, the allotted time for the input message is changed. If single is" & vbCrLf &
        "selected, the entire time allotted for this input will be used for one message." & vbCrLf &
        "WARNING, If this is changed, any recorded input messages will have to be re-recorded."
        ' One string goes to all four single/both boxes, so a wording change here reaches every
        ' one of them at once.
        ToolTip1.SetToolTip(chkSing_Both_1, SToolTip)
        ToolTip1.SetToolTip(chkSing_Both_2, SToolTip)
        ToolTip1.SetToolTip(chkSing_Both_3, SToolTip)
        ToolTip1.SetToolTip(chkSing_Both_4, SToolTip)

        SToolTip = "When selected the radio will transmit the input conditions on power up."
        ToolTip1.SetToolTip(chkSupressMsg, SToolTip)

        ' This option affects two messages at once. Power Fail and Low Battery are appended to
        ' input messages and still go out at their own scheduled times.
        SToolTip = "When selected the Power Fail and Low Battery messages, if enabled, will be appended" & vbCrLf &
        "to the end of any input messages as well as being transmitted at its scheduled time. "
        ToolTip1.SetToolTip(chkAppPwrBattMsg, SToolTip)

        ' The external power fail box and the two low battery boxes below each tie a message to a
        ' voltage limit named in the text. The wording of the three should stay parallel.
        SToolTip = "When selected the radio will transmit the External Power Fail message when the power" & vbCrLf &
        "voltage drops below the Power Fail limit."
        ToolTip1.SetToolTip(chkEPFAFB, SToolTip)

        SToolTip = "When selected, the radio will transmit the escalate message on the Second Escalate frequency."
        ToolTip1.SetToolTip(chkEscalateEn, SToolTip)

        SToolTip = "When selected the radio will transmit the Low Battery message when the battery" & vbCrLf &
        "voltage drops below the low battery limit."
        ToolTip1.SetToolTip(chkLBFAFB, SToolTip)

        ' The same string is assigned again before the _2 box, so chkLBFAFB_2 ends up with exactly
        ' the text of chkLBFAFB.
        SToolTip = "When selected the radio will transmit the Low Battery message when the battery" & vbCrLf &
        "voltage drops below the low battery limit."
        ToolTip1.SetToolTip(chkLBFAFB_2, SToolTip)

        ' The location message is prefixed to each message. Its record, play, recorded and time
        ' controls get their own texts further down.
        SToolTip = "When selected the radio will transmit the location message at the beginning of each message."
        ToolTip1.SetToolTip(chkEnLocMsg, SToolTip)

        ' The 250 ms and 1 s check rates set the step size for the transmit delay described at
        ' rtbMsgDlyTX.
        SToolTip = "The radio comes out of power save this often to check the inputs for changes."
        ToolTip1.SetToolTip(rbPS250ms, SToolTip)

        SToolTip = "The radio comes out of power save this often to check the inputs for changes."
        ToolTip1.SetToolTip(rbPS1s, SToolTip)

        SToolTip = "When selected the radio will reset under the reset conditions"
        ToolTip1.SetToolTip(chkPressNHoldRes, SToolTip)
        ToolTip1.SetToolTip(chkPressNHoldRes_2, SToolTip)

        ' DataGridView1 gets one text for the whole grid, so the hint cannot name the row under
        ' the pointer. Instead it tells the user that double-clicking an input or a power row
        ' opens editing.
        SToolTip = "Double Clicking on one of the inputs or on the power options will allow editing of information."
        ToolTip1.SetToolTip(DataGridView1, SToolTip)

        ' The four table combos share this text. The MURS and LiteProg branches near the end may
        ' replace it, so it is the final text only when neither flag applies, or for controls
        ' those branches do not list.
        SToolTip = "Select transmit frequency from a table."
        ToolTip1.SetToolTip(cmbTxFrqTable1, SToolTip)
        ToolTip1.SetToolTip(cmbTxFrqTable1_2, SToolTip)
        ToolTip1.SetToolTip(cmbTxFrqTable1_3, SToolTip)
        ToolTip1.SetToolTip(cmbTxFrqTablePwr, SToolTip)

        ' One string serves the 1, 1_2, 1_3 and Pwr signalling combos. Each combo offers either a
        ' CTCSS tone or a DQC code, which the text calls privacy codes.
        SToolTip = "Select a CTCSS tone or DQC code for transmit. These are privacy codes. They help" & vbCrLf &
        "screen out unwanted channel chatter."
        ToolTip1.SetToolTip(cmbTxScc1, SToolTip)
        ToolTip1.SetToolTip(cmbTxScc1_2, SToolTip)
        ToolTip1.SetToolTip(cmbTxScc1_3, SToolTip)
        ToolTip1.SetToolTip(cmbTxSccPwr, SToolTip)

        ' The four encode polarity boxes share this explanation. Inversion is offered because a
        ' receiving radio may need the inverted signal to decode it.
        SToolTip = "Polarity inversion may be needed for transmitted signal to properly decode on some radios."
        ToolTip1.SetToolTip(chkQCEncodePol1, SToolTip)
        ToolTip1.SetToolTip(chkQCEncodePol1_2, SToolTip)
        ToolTip1.SetToolTip(chkQCEncodePol1_3, SToolTip)
        ToolTip1.SetToolTip(chkQCEncodePolPwr, SToolTip)

        ' Only chkCompand1 and chkCompandPwr get this warning. The warning matters because
        ' companding has to match at both ends, or the audio is distorted or noisy.
        SToolTip = "A noise reduction feature used in radio systems. Before selecting this box make sure the" & vbCrLf &
        "radio(s) in the system are also using the companding feature. Distorted and/or noisy audio" & vbCrLf &
        "will result if one radio has companding and the other radio does not."
        ToolTip1.SetToolTip(chkCompand1, SToolTip)
        ToolTip1.SetToolTip(chkCompandPwr, SToolTip)

        ' This general edit hint for the four frequency text boxes is replaced near the end when
        ' MURS or LiteProg is set.
        SToolTip = "Edit the transmit frequency"
        ToolTip1.SetToolTip(rtbTxFreq1, SToolTip)
        ToolTip1.SetToolTip(rtbTxFreq1_2, SToolTip)
        ToolTip1.SetToolTip(rtbTxFreq1_3, SToolTip)
        ToolTip1.SetToolTip(rtbTxFreqPwr, SToolTip)


        ' The Selcall radio button texts differ in scope. The input and power buttons refer to
        ' each transmission for the condition, while rbSelcall_ESC, set next, refers only to
        ' transmissions on the 2nd Escalate Channel.
        SToolTip = "The radio will transmit the programmed Selcall ID code(s) at the beginning of each" & vbCrLf &
        "transmission for this input condition."
        ToolTip1.SetToolTip(rbSelcall1, SToolTip)
        ToolTip1.SetToolTip(rbSelcall1_2, SToolTip)
        SToolTip = "Once escalation has been reached, the radio will transmit the programmed Selcall code" & vbCrLf &
        "at the beginning of each 2nd Escalate Channel transmission."
        ToolTip1.SetToolTip(rbSelcall_ESC, SToolTip)

        ' SToolTip must be reset here because it still holds the escalate wording. Without this
        ' line, rbSelcallPower would show the 2nd Escalate Channel text.
        SToolTip = "The radio will transmit the programmed Selcall ID code(s) at the beginning of each" & vbCrLf &
        "transmission for this input condition."
        ToolTip1.SetToolTip(rbSelcallPower, SToolTip)

        ' Selcall code boxes take digits 0 to 9 in a sequence of 3 to 7 codes. For example, 12345
        ' is five codes and fits, while 12 is two codes and falls below the range.
        SToolTip = "When this field is filled in with ID codes (0-9) the sequence of 3 to 7 codes will be" & vbCrLf &
        "sent at the beginning of each transmission."
        ToolTip1.SetToolTip(rtbSelcall_1cl_2, SToolTip)

        SToolTip = "When this field is filled in with ID codes (0-9) the sequence of 3 to 7 codes will be" & vbCrLf &
        "sent at the beginning of each transmission."
        ToolTip1.SetToolTip(rtbSelcall_ESC, SToolTip)


        ' These DTMF boxes take 0-9, #, *, A, B, C and D, with 3 to 9 codes. For example, 12#A is
        ' four codes and fits, while 1234567890 is ten codes and exceeds the limit.
        SToolTip = "When this field is filled in with DTMF codes (0-9,#,*,A,B,C,D) the sequence of 3 to 9 codes" & vbCrLf &
        "will be sent at the beginning of each transmission for this input condition."
        ToolTip1.SetToolTip(rtbDTMF_1cl_2, SToolTip)

        SToolTip = "When this field is filled in with DTMF codes (0-9,#,*,A,B,C,D) the sequence of 3 to 9 codes" & vbCrLf &
       "will be sent at the beginning of each transmission for this input condition."
        ToolTip1.SetToolTip(rtbDTMF_ESC, SToolTip)


        ' The open, closed, escalate and power Selcall boxes all use the 3-to-7 text.
        ' rtbSelcall_ESC receives this same string again below, which leaves its text unchanged.
        SToolTip = "When this field is filled in with ID codes (0-9) the sequence of 3 to 7 codes will be" & vbCrLf &
        "sent at the beginning of each transmission."
        ToolTip1.SetToolTip(rtbSelcall_1op, SToolTip)

        SToolTip = "When this field is filled in with ID codes (0-9) the sequence of 3 to 7 codes will be" & vbCrLf &
        "sent at the beginning of each transmission."
        ToolTip1.SetToolTip(rtbSelcall_1cl, SToolTip)

        SToolTip = "When this field is filled in with ID codes (0-9) the sequence of 3 to 7 codes will be" & vbCrLf &
        "sent at the beginning of each transmission."
        ToolTip1.SetToolTip(rtbSelcall_ESC, SToolTip)

        SToolTip = "When this field is filled in with ID codes (0-9) the sequence of 3 to 7 codes will be" & vbCrLf &
       "sent at the beginning of each transmission."
        ToolTip1.SetToolTip(rtbSelcall_Power, SToolTip)

        ' These calls pass the text directly instead of going through SToolTip. SToolTip therefore
        ' still holds the Selcall code text from above, so any group added after them must assign
        ' SToolTip first.
        ToolTip1.SetToolTip(rbDTMF1, "The radio will transmit the programmed DTMF code(s) at the beginning of each" & vbCrLf &
       "transmission for this input condition.")

        ToolTip1.SetToolTip(rbDTMF1_2, "The radio will transmit the programmed DTMF code(s) at the beginning of each" & vbCrLf &
        "transmission for this input condition.")

        ' SToolTip is assigned here, which replaces the leftover Selcall text before the escalate
        ' DTMF button is set.
        SToolTip = "Once escalation has been reached, the radio will transmit the programmed DTMF" & vbCrLf &
        "code at the beginning of each 2nd Escalate Channel transmission."
        ToolTip1.SetToolTip(rbDTMF_ESC, SToolTip)


        ' rbDTMFPower is also set directly, so SToolTip keeps the escalate DTMF wording until the
        ' next assignment.
        ToolTip1.SetToolTip(rbDTMFPower, "The radio will transmit the programmed DTMF code(s) at the beginning of each" & vbCrLf &
       "transmission for this input condition.")

        'For ID.....
        SToolTip = "When this field is filled in with DTMF codes (0-9,#,*,A,B,C,D) the sequence of up to 9 codes" & vbCrLf &
        "will be sent at the beginning of each transmission for this input condition."
        ' These three DTMF boxes say "up to 9 codes" with no lower bound, unlike the 3-to-9
        ' wording on rtbDTMF_1cl_2 and rtbDTMF_ESC above. If the limits change, update each
        ' wording that applies.
        ToolTip1.SetToolTip(rtbDTMF_1op, SToolTip)

        ToolTip1.SetToolTip(rtbDTMF_1cl, "When this field is filled in with DTMF codes (0-9,#,*,A,B,C,D) the sequence of up to 9 codes" & vbCrLf &
        "will be sent at the beginning of each transmission for this input condition.")

        ToolTip1.SetToolTip(rtbDTMF_Power, "When this field is filled in with DTMF codes (0-9,#,*,A,B,C,D) the sequence of up to 9 codes" & vbCrLf &
      "will be sent at the beginning of each transmission for this input condition.")

        ' The two input alert tone boxes get their text directly. The power box goes through
        ' SToolTip with the same words, so all three read alike.
        ToolTip1.SetToolTip(chkTXAlertTone1, "When selected the radio will transmit an alert tone before each transmission.")

        ToolTip1.SetToolTip(chkTXAlertTone1_2, "When selected the radio will transmit an alert tone before each transmission.")

        SToolTip = "When selected the radio will transmit an alert tone before each transmission."
        ToolTip1.SetToolTip(chkTXAlertTonePwr, SToolTip)


        ' The input mode buttons set here are Contact Closure, Analog and Terminated Alarm. Only
        ' rbContactClo1 gets this text.
        SToolTip = "Is selected when a switch closure is connected to the input."
        ToolTip1.SetToolTip(rbContactClo1, SToolTip)


        ' Analog Input: above High means Open and below Low means Closed. Terminated Alarm, next,
        ' reverses the sense: outside the band means Closed and inside means Open.
        SToolTip = "With Analog Input selected, voltages above the High Analog Setpoint cause the Input" & vbCrLf &
        "Open message to transmit. Voltages below the Low Analog Setpoint cause the Input" & vbCrLf &
        "Closed message to transmit. "
        ' Example: with Low 100 and High 200, a reading of 250 transmits the Open message and 50
        ' transmits Closed. This text says nothing about readings between the setpoints.
        ToolTip1.SetToolTip(rbAnalog1, SToolTip)

        SToolTip = "With Terminated Alarm Input selected, voltages above the High Analog Setpoint or below" & vbCrLf &
        "the Low Analog Setpoint cause the Input Closed message to transmit. Voltages between the" & vbCrLf &
        "High Analog Setpoint and the Low Analog Setpoint cause the Input Open message to transmit."
        ' With the same setpoints, 250 gives Open in Analog mode but Closed here, 50 gives Closed
        ' in both modes, and 150 gives Open here.
        ToolTip1.SetToolTip(rbTermAlm1, SToolTip)

        ' Both setpoints and the hysteresis apply only to the Analog and Terminated Alarm modes,
        ' not to Contact Closure.
        SToolTip = "The High Analog Setpoint is used when Analog Input or Terminated Alarm Input is selected." & vbCrLf &
        "The High Analog Setpoint has no effect when the input is set for Contact Closure."
        ' The High and Low setpoint texts mirror each other. Keep their wording paired so the user
        ' sees the same Contact Closure rule on both boxes.
        ToolTip1.SetToolTip(rtbHiAnaSetPt1, SToolTip)

        SToolTip = "The Low Analog Setpoint is used when Analog Input or Terminated Alarm Input is selected." & vbCrLf &
        "The Low Analog Setpoint has no effect when the input is set for Contact Closure."
        ToolTip1.SetToolTip(rtbLoAnaSetPt1, SToolTip)

        ' Worked from the text: with Low 100, High 200 and hysteresis 10, leaving the no-alarm
        ' state happens at 110 on the low side and 190 on the high side.
        SToolTip = "In transitioning out of the ""no alarm"" state, the hysteresis value is added to the lower" & vbCrLf &
        "level or subtracted from the upper level. The hysteresis value has no effect when the input" & vbCrLf &
        "is set for Contact Closure."
        ToolTip1.SetToolTip(rtbHyst1, SToolTip)

        SToolTip = "When selected, the Input will be not latched."
        ToolTip1.SetToolTip(rbLatchNone1, SToolTip)


        SToolTip = "When selected, the Input will be latched in the Open State."
        ToolTip1.SetToolTip(rbLatchOpen1, SToolTip)

        SToolTip = "When selected, the Input will be latched in the Closed State."
        ToolTip1.SetToolTip(rbLatchClosed1, SToolTip)


        ' The keyfob cases below reword only these check boxes. The rbLatch buttons keep their
        ' general texts.
        SToolTip = "When selected, the Input will be latched in the Open State."
        ' chkLatchOpen1 and chkLatchClosed1 start with the general Open and Closed wording. The
        ' keyfob cases replace it with the KEYFOB numbers for the current channel.
        ToolTip1.SetToolTip(chkLatchOpen1, SToolTip)

        SToolTip = "When selected, the Input will be latched in the Closed State."
        ToolTip1.SetToolTip(chkLatchClosed1, SToolTip)

        ' Phrase repeat is the number of plays within one transmission. cmbRepeatMsg, below, is
        ' the number of transmissions.
        SToolTip = "The recorded message will play from 1 to 9 times on each Quick Talk radio transmission."
        ' Example: a phrase repeat of 3 with a message repeat of 2 plays the recording three times
        ' in each of two transmissions, six plays in all.
        ToolTip1.SetToolTip(cmbRepeatPhraseOP1, SToolTip)
        ToolTip1.SetToolTip(cmbRepeatPhraseOP1_2, SToolTip)
        ToolTip1.SetToolTip(cmbRepeatPhraseCL1, SToolTip)
        ToolTip1.SetToolTip(cmbRepeatPhraseCL1_2, SToolTip)
        ToolTip1.SetToolTip(cmbRepeatPhrasePwr, SToolTip)

        ' The escalation wait has its own control, cmbTimeBetweenMsgESC, with its own text set
        ' above.
        SToolTip = "Sets the amount of wait time between repeated transmissions."
        ' This wait falls between the repeated transmissions counted by cmbRepeatMsg below. With 3
        ' transmissions there are two waits, one after the first and one after the second.
        ToolTip1.SetToolTip(cmbTimeBetweenMsgOP1, SToolTip)
        ToolTip1.SetToolTip(cmbTimeBetweenMsgCL1, SToolTip)
        ToolTip1.SetToolTip(cmbTimeBetweenMsgCL1_2, SToolTip)
        ToolTip1.SetToolTip(cmbTimeBetweenMsgPwr, SToolTip)

        SToolTip = "Sets the number of times the message will be transmitted at the scheduled intervals."
        ToolTip1.SetToolTip(cmbRepeatMsgOP1, SToolTip)
        ToolTip1.SetToolTip(cmbRepeatMsgCL1, SToolTip)
        ToolTip1.SetToolTip(cmbRepeatMsgCL1_2, SToolTip)

        ' Low Battery, Location and Power Fail each have a play button and a record button. Low
        ' Battery also has a _2 pair, which gets the same texts as the first pair.
        SToolTip = "Click to Play the Low Battery message."
        ToolTip1.SetToolTip(cmdPlayLoBat, SToolTip)
        SToolTip = "Click to Play the Low Battery message."
        ToolTip1.SetToolTip(cmdPlayLoBat_2, SToolTip)

        SToolTip = "Click to Play the Location message."
        ToolTip1.SetToolTip(cmdPlayLoc1, SToolTip)

        SToolTip = "Click to Play the Power Fail message."
        ToolTip1.SetToolTip(cmdPlayPwrFail, SToolTip)

        SToolTip = "Click to Record the Low Battery message."
        ToolTip1.SetToolTip(cmdRecLoBat, SToolTip)
        SToolTip = "Click to Record the Low Battery message."
        ToolTip1.SetToolTip(cmdRecLoBat_2, SToolTip)

        SToolTip = "Click to Record the Location message."
        ToolTip1.SetToolTip(cmdRecLoc1, SToolTip)

        SToolTip = "Click to Record the Power Fail message."
        ToolTip1.SetToolTip(cmdRecPwrFail, SToolTip)

        ' Each fixed message has its own allotted-time box, separate from the input message boxes
        ' rtbOpen_Time1 and rtbClosed_Time1 further down.
        SToolTip = "This is the allotted time for the Low Battery voice message"
        ToolTip1.SetToolTip(rtb_LoBat_Time, SToolTip)

        SToolTip = "This is the allotted time for the Power Fail voice message"
        ToolTip1.SetToolTip(rtb_PwrFail_Time, SToolTip)

        SToolTip = "This is the allotted time for the Location voice message"
        ToolTip1.SetToolTip(rtb_Loc_Time, SToolTip)

        ' One shared text for the ten numbered code boxes and rtbIDCodeE. The allowed range is 450
        ' to 2110 Hz.
        SToolTip = "Enter a Selcall frequency between 450 and 2110 Hz."
        ' By this wording, 450 and 2110 are inside the accepted range, while 449 and 2111 are
        ' outside it.
        ToolTip1.SetToolTip(rtbIDCode0, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode1, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode2, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode3, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode4, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode5, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode6, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode7, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode8, SToolTip)
        ToolTip1.SetToolTip(rtbIDCode9, SToolTip)
        ToolTip1.SetToolTip(rtbIDCodeE, SToolTip)

        ' Selcall delay and duration start at 1 ms, while the DTMF delay, on and off times below
        ' start at 0 ms. Keep the bounds distinct when editing.
        SToolTip = "Enter a start delay time between 1 and 8000 ms."
        ToolTip1.SetToolTip(rtbIDDelay, SToolTip)

        SToolTip = "Enter a Duration time between 1 and 8000 ms."
        ToolTip1.SetToolTip(rtbIDDuration, SToolTip)

        SToolTip = "Enter a start delay time between 0 and 8000 ms."
        ToolTip1.SetToolTip(rtbDtmfDel, SToolTip)
        ' The text box and its paired control get the same text, so hovering either one shows the
        ' range.
        ToolTip1.SetToolTip(rbDtmfDel, SToolTip)

        SToolTip = "Enter an on time between 0 and 8000 ms."
        ToolTip1.SetToolTip(rtbDtmfOn, SToolTip)
        ToolTip1.SetToolTip(rbDtmfOn, SToolTip)

        SToolTip = "Enter an off time between 0 and 8000 ms."
        ToolTip1.SetToolTip(rtbDtmfOff, SToolTip)
        ToolTip1.SetToolTip(rbDtmfOff, SToolTip)

        ' A doubled quote inside a Visual Basic string produces one literal quote, so the popup
        ' shows Reset Tuning in quotation marks.
        SToolTip = "Clicking ""Reset Tuning"" will reset the radio to the saved factory settings."
        ToolTip1.SetToolTip(cmdResetTune, SToolTip)


        ' No branch below touches the three fixed-message recorded indicators, so these texts
        ' apply on every model.
        SToolTip = "Low Battery Message recorded."
        ToolTip1.SetToolTip(rtbMsgLoBatRec, SToolTip)

        SToolTip = "Power Fail Message recorded."
        ToolTip1.SetToolTip(rtbMsgPwrFailRec, SToolTip)

        SToolTip = "Location Message recorded."
        ToolTip1.SetToolTip(rtbMsgLocRec, SToolTip)

        ' These Open/Closed texts are renamed below for the RQA and keyfob receiver cases. Open
        ' maps to the first name and Closed to the second.
        SToolTip = "Click to Record the Open message."
        ToolTip1.SetToolTip(cmdRecordOpen1, SToolTip)
        SToolTip = "Click to Record the Closed message."
        ToolTip1.SetToolTip(cmdRecordClosed1, SToolTip)
        SToolTip = "Click to Play the Open message."
        ToolTip1.SetToolTip(cmdPlayOpen1, SToolTip)
        SToolTip = "Click to Play the Closed message."
        ToolTip1.SetToolTip(cmdPlayClosed1, SToolTip)

        ' The input 1 recorded indicators follow the same Open/Closed naming. They are renamed in
        ' the same branches as the record and play buttons.
        SToolTip = "Open Message recorded."

        ToolTip1.SetToolTip(rtbMsgInp_1_Op_Rec, SToolTip)
        SToolTip = "Closed Message recorded."
        ToolTip1.SetToolTip(rtbMsgInp_1_Cl_Rec, SToolTip)


        ' rtbOpen_Time1 and rtbClosed_Time1 are renamed below. Their general texts remain only
        ' when neither the RQA nor the keyfob case applies, or when ChanIndex is outside 1 to 4.
        SToolTip = "This is the allotted time for the Open voice message"
        ToolTip1.SetToolTip(rtbOpen_Time1, SToolTip)

        SToolTip = "This is the allotted time for the Closed voice message"
        ToolTip1.SetToolTip(rtbClosed_Time1, SToolTip)

        ' Dwell and holdoff are given as two names for one setting. The Open and Closed debounce
        ' combos each get their own text.
        SToolTip = "Specifies the Open Dwell Time or Holdoff Time."
        ToolTip1.SetToolTip(cmbDebounceTimeOp1, SToolTip)

        SToolTip = "Specifies the Closed Dwell Time or Holdoff Time."
        ToolTip1.SetToolTip(cmbDebounceTimeCl1, SToolTip)


        ' Worked steps: at the 250 ms check rate, .25 to 5 s gives 20 settings. At the 1 s rate, 1
        ' to 5 s gives 5 settings.
        SToolTip = "Sets the length of the delay before a message is transmitted. This Allows" & vbCrLf &
        "time for the receiving radio to open squelch. With Inputs checked every 250ms," & vbCrLf &
        "the limits are .25 to 5 SEC in .25 SEC intervals. With Inputs checked every" & vbCrLf &
        "1 SEC, the limits are 1 to 5 SEC in 1 SEC intervals."
        ToolTip1.SetToolTip(rtbMsgDlyTX, SToolTip)
        ToolTip1.SetToolTip(rtbMsgDlyTX_2, SToolTip)

        ' Because of the ElseIf, a MURS unit never gets the lite-programmer texts, even when
        ' LiteProg is also set. Both branches replace the general frequency texts set above.
        If Common_Globals.MURS Then
            ' This branch covers all four frequency text boxes and all four table combos. On a
            ' MURS unit, every frequency control therefore points the user to the table.
            SToolTip = "Select a transmit frequency from the Table. The MURS model you have cannot be programmed to ""custom"" frequencies."
            ToolTip1.SetToolTip(rtbTxFreq1, SToolTip)
            ToolTip1.SetToolTip(rtbTxFreq1_2, SToolTip)
            ToolTip1.SetToolTip(rtbTxFreq1_3, SToolTip)
            ToolTip1.SetToolTip(rtbTxFreqPwr, SToolTip)
            ToolTip1.SetToolTip(cmbTxFrqTable1, SToolTip)
            ToolTip1.SetToolTip(cmbTxFrqTable1_2, SToolTip)
            ToolTip1.SetToolTip(cmbTxFrqTable1_3, SToolTip)
            ToolTip1.SetToolTip(cmbTxFrqTablePwr, SToolTip)

        ElseIf Basic_Globals.LiteProg Then
            ' Only the controls named in this branch get the lite texts. Any frequency control not
            ' listed here keeps its general text from above.
            SToolTip = "Select a transmit frequency from the Table. To program ""custom"" or non-table frequencies you will need to purchase the full access programmer. Call 800-555-0100"
            ToolTip1.SetToolTip(rtbTxFreq1, SToolTip)
            ToolTip1.SetToolTip(rtbTxFreqPwr, SToolTip)
            ' In the lite case, the table combo boxes get a longer text than the frequency text
            ' boxes. The two strings are kept separate on purpose.
            SToolTip = "Select a transmit frequency from the Table. To program ""custom"" or non-table frequencies you will need to purchase the full access programmer # RENVERA-PCPS. Call 800-555-0100"
            ToolTip1.SetToolTip(cmbTxFrqTable1, SToolTip)
            ToolTip1.SetToolTip(cmbTxFrqTable1_2, SToolTip)
            ToolTip1.SetToolTip(cmbTxFrqTablePwr, SToolTip)
        End If

        ' Checked before the receiver case, so an RQA unit never gets keyfob texts. Open is
        ' renamed Reset and Closed is renamed Assist, including the _2 record and play buttons.
        If RQAmodel Then
            ' The _2 record and play buttons get texts only here. The general section above never
            ' sets them, so on other models this method gives them none.
            SToolTip = "Click to Record the Reset message."
            ToolTip1.SetToolTip(cmdRecordOpen1, SToolTip)
            ToolTip1.SetToolTip(cmdRecordOpen1_2, SToolTip)
            SToolTip = "Click to Record the Assist message."
            ToolTip1.SetToolTip(cmdRecordClosed1, SToolTip)
            ToolTip1.SetToolTip(cmdRecordClosed1_2, SToolTip)
            SToolTip = "Click to Play the Reset message."
            ToolTip1.SetToolTip(cmdPlayOpen1, SToolTip)
            ToolTip1.SetToolTip(cmdPlayOpen1_2, SToolTip)
            SToolTip = "Click to Play the Assist message."
            ToolTip1.SetToolTip(cmdPlayClosed1, SToolTip)
            ToolTip1.SetToolTip(cmdPlayClosed1_2, SToolTip)

            SToolTip = "Reset Message recorded."

            ToolTip1.SetToolTip(rtbMsgInp_1_Op_Rec, SToolTip)
            SToolTip = "Assist Message recorded."
            ToolTip1.SetToolTip(rtbMsgInp_1_Cl_Rec, SToolTip)


            SToolTip = "This is the allotted time for the Reset voice message"
            ToolTip1.SetToolTip(rtbOpen_Time1, SToolTip)

            SToolTip = "This is the allotted time for the Assist voice message"
            ToolTip1.SetToolTip(rtbClosed_Time1, SToolTip)

            SToolTip = "Specifies the Reset Dwell Time or Holdoff Time."
            ToolTip1.SetToolTip(cmbDebounceTimeOp1, SToolTip)

            SToolTip = "Specifies the Assist Dwell Time or Holdoff Time."
            ToolTip1.SetToolTip(cmbDebounceTimeCl1, SToolTip)


            ' Only rtbMsgDlyTX gets this shorter text. rtbMsgDlyTX_2 keeps the text with both
            ' check-rate ranges.
            SToolTip = "Sets the length of the delay before a message is transmitted. This Allows" & vbCrLf &
            "time for the receiving radio to open squelch. Limits are .25 to 5 SEC."
            ToolTip1.SetToolTip(rtbMsgDlyTX, SToolTip)



        ElseIf RCVRmodel And rbKeyfob1.Checked Then
            ' These texts use ChanIndex and rbKeyfob1 as they are when this runs. They do not
            ' follow later changes unless this is called again. A ChanIndex outside 1 to 4 leaves
            ' the general Open/Closed texts in place.
            Select Case ChanIndex

                ' Channel n labels its Open and Closed pair as keyfobs 2n-1 and 2n. For example,
                ' channel 3 gives KEYFOB-5 and KEYFOB-6.
                Case 1
                    ' Each channel case replaces the debounce, latch, play, recorded-indicator and
                    ' time texts with its own pair of keyfob numbers.
                    SToolTip = "Specifies the KEYFOB-1 Dwell Time or Holdoff Time."
                    ToolTip1.SetToolTip(cmbDebounceTimeOp1, SToolTip)
                    SToolTip = "Specifies the KEYFOB-2 Dwell Time or Holdoff Time."
                    ToolTip1.SetToolTip(cmbDebounceTimeCl1, SToolTip)
                    SToolTip = "When selected, the Input will be latched on KEYFOB-1."
                    ToolTip1.SetToolTip(chkLatchOpen1, SToolTip)


                    SToolTip = "When selected, the Input will be latched on KEYFOB-2."
                    ToolTip1.SetToolTip(chkLatchClosed1, SToolTip)
                    SToolTip = "Click to Record the KEYFOB-1 message."
                    ToolTip1.SetToolTip(cmdRecordOpen1, SToolTip)
                    SToolTip = "Click to Record the KEYFOB-2 message."
                    ToolTip1.SetToolTip(cmdRecordClosed1, SToolTip)
                    SToolTip = "Click to Play the KEYFOB-1 message."
                    ToolTip1.SetToolTip(cmdPlayOpen1, SToolTip)
                    SToolTip = "Click to Play the KEYFOB-2 message."
                    ToolTip1.SetToolTip(cmdPlayClosed1, SToolTip)

                    SToolTip = "KEYFOB-1 Message recorded."

                    ToolTip1.SetToolTip(rtbMsgInp_1_Op_Rec, SToolTip)
                    SToolTip = "KEYFOB-2 Message recorded."
                    ToolTip1.SetToolTip(rtbMsgInp_1_Cl_Rec, SToolTip)


                    ' The time-box texts are the last step in the case. Nothing after the Select
                    ' touches these controls, so they keep this channel's texts until the method
                    ' runs again.
                    SToolTip = "This is the allotted time for the KEYFOB-1 voice message"
                    ToolTip1.SetToolTip(rtbOpen_Time1, SToolTip)

                    SToolTip = "This is the allotted time for the KEYFOB-2 voice message"
                    ToolTip1.SetToolTip(rtbClosed_Time1, SToolTip)


                ' Channel 2 maps Open to KEYFOB-3 and Closed to KEYFOB-4, following 2n-1 and 2n.
                Case 2
                    SToolTip = "Specifies the KEYFOB-3 Dwell Time or Holdoff Time."
                    ToolTip1.SetToolTip(cmbDebounceTimeOp1, SToolTip)
                    SToolTip = "Specifies the KEYFOB-4 Dwell Time or Holdoff Time."
                    ToolTip1.SetToolTip(cmbDebounceTimeCl1, SToolTip)
                    SToolTip = "When selected, the Input will be latched on KEYFOB-3."
                    ToolTip1.SetToolTip(chkLatchOpen1, SToolTip)


                    SToolTip = "When selected, the Input will be latched on KEYFOB-4."
                    ToolTip1.SetToolTip(chkLatchClosed1, SToolTip)

                    SToolTip = "Click to Play the KEYFOB-3 message."
                    ToolTip1.SetToolTip(cmdPlayOpen1, SToolTip)
                    SToolTip = "Click to Play the KEYFOB-4 message."
                    ToolTip1.SetToolTip(cmdPlayClosed1, SToolTip)

                    SToolTip = "KEYFOB-3 Message recorded."

                    ToolTip1.SetToolTip(rtbMsgInp_1_Op_Rec, SToolTip)
                    SToolTip = "KEYFOB-4 Message recorded."
                    ToolTip1.SetToolTip(rtbMsgInp_1_Cl_Rec, SToolTip)


                    SToolTip = "This is the allotted time for the KEYFOB-3 voice message"
                    ToolTip1.SetToolTip(rtbOpen_Time1, SToolTip)

                    SToolTip = "This is the allotted time for the KEYFOB-4 voice message"
                    ToolTip1.SetToolTip(rtbClosed_Time1, SToolTip)


                ' The four cases follow one pattern. When a control is added to one case, add it
                ' to the others as well, so switching channels never leaves a text from the
                ' previous channel.
                Case 3
                    SToolTip = "Specifies the KEYFOB-5 Dwell Time or Holdoff Time."
                    ToolTip1.SetToolTip(cmbDebounceTimeOp1, SToolTip)
                    SToolTip = "Specifies the KEYFOB-6 Dwell Time or Holdoff Time."
                    ToolTip1.SetToolTip(cmbDebounceTimeCl1, SToolTip)
                    SToolTip = "When selected, the Input will be latched on KEYFOB-5."
                    ToolTip1.SetToolTip(chkLatchOpen1, SToolTip)


                    SToolTip = "When selected, the Input will be latched on KEYFOB-6."
                    ToolTip1.SetToolTip(chkLatchClosed1, SToolTip)

                    SToolTip = "Click to Play the KEYFOB-5 message."
                    ToolTip1.SetToolTip(cmdPlayOpen1, SToolTip)
                    SToolTip = "Click to Play the KEYFOB-6 message."
                    ToolTip1.SetToolTip(cmdPlayClosed1, SToolTip)

                    SToolTip = "KEYFOB-5 Message recorded."

                    ToolTip1.SetToolTip(rtbMsgInp_1_Op_Rec, SToolTip)
                    SToolTip = "KEYFOB-6 Message recorded."
                    ToolTip1.SetToolTip(rtbMsgInp_1_Cl_Rec, SToolTip)


                    SToolTip = "This is the allotted time for the KEYFOB-5 voice message"
                    ToolTip1.SetToolTip(rtbOpen_Time1, SToolTip)

                    SToolTip = "This is the allotted time for the KEYFOB-6 voice message"
                    ToolTip1.SetToolTip(rtbClosed_Time1, SToolTip)


                ' Channel 4 is the last case handled: 2*4-1 = 7 for Open and 2*4 = 8 for Closed,
                ' the highest keyfob numbers these texts name.
                Case 4
                    SToolTip = "Specifies the KEYFOB-7 Dwell Time or Holdoff Time."
                    ToolTip1.SetToolTip(cmbDebounceTimeOp1, SToolTip)
                    SToolTip = "Specifies the KEYFOB-8 Dwell Time or Holdoff Time."
                    ToolTip1.SetToolTip(cmbDebounceTimeCl1, SToolTip)
                    SToolTip = "When selected, the Input will be latched on KEYFOB-7."
                    ToolTip1.SetToolTip(chkLatchOpen1, SToolTip)


                    SToolTip = "When selected, the Input will be latched on KEYFOB-8."
                    ToolTip1.SetToolTip(chkLatchClosed1, SToolTip)

                    SToolTip = "Click to Play the KEYFOB-7 message."
                    ToolTip1.SetToolTip(cmdPlayOpen1, SToolTip)
                    SToolTip = "Click to Play the KEYFOB-8 message."
                    ToolTip1.SetToolTip(cmdPlayClosed1, SToolTip)

                    SToolTip = "KEYFOB-7 Message recorded."

                    ToolTip1.SetToolTip(rtbMsgInp_1_Op_Rec, SToolTip)
                    SToolTip = "KEYFOB-8 Message recorded."
                    ToolTip1.SetToolTip(rtbMsgInp_1_Cl_Rec, SToolTip)


                    SToolTip = "This is the allotted time for the KEYFOB-7 voice message"
                    ToolTip1.SetToolTip(rtbOpen_Time1, SToolTip)

                    SToolTip = "This is the allotted time for the KEYFOB-8 voice message"
                    ToolTip1.SetToolTip(rtbClosed_Time1, SToolTip)

            End Select

        End If
    End Sub

End Class
