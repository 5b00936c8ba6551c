Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(9, 31)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(63, 15)
        Me.Label34.TabIndex = 145
        Me.Label34.Text = "CFLink ID:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(48, 71)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(30, 15)
        Me.Label47.TabIndex = 146
        Me.Label47.Text = "S/N:"
        '
        'txtIRBSerialNo
        '
        Me.txtIRBSerialNo.Location = New System.Drawing.Point(91, 68)
        Me.txtIRBSerialNo.Name = "txtIRBSerialNo"
        Me.txtIRBSerialNo.ReadOnly = True
        Me.txtIRBSerialNo.Size = New System.Drawing.Size(70, 22)
        Me.txtIRBSerialNo.TabIndex = 147
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(11, 133)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(2731, 20)
        Me.Label33.TabIndex = 131
        Me.Label33.Text = "IR Port Testing"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIRBCFLinkID
        '
        Me.txtIRBCFLinkID.Hexadecimal = True
        Me.txtIRBCFLinkID.Location = New System.Drawing.Point(91, 27)
        Me.txtIRBCFLinkID.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.txtIRBCFLinkID.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtIRBCFLinkID.Name = "txtIRBCFLinkID"
        Me.txtIRBCFLinkID.Size = New System.Drawing.Size(64, 22)
        Me.txtIRBCFLinkID.TabIndex = 212
        Me.txtIRBCFLinkID.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Status_IRB2
        '
        Me.Status_IRB2.Location = New System.Drawing.Point(14, 197)
        Me.Status_IRB2.Name = "Status_IRB2"
        Me.Status_IRB2.Size = New System.Drawing.Size(886, 29)
        Me.Status_IRB2.TabIndex = 130
        '
        'Status_IRB1
        '
        Me.Status_IRB1.Location = New System.Drawing.Point(14, 168)
        Me.Status_IRB1.Name = "Status_IRB1"
        Me.Status_IRB1.Size = New System.Drawing.Size(886, 29)
        Me.Status_IRB1.TabIndex = 129
        '
        'tabSW16
        '
        Me.tabSW16.AutoScroll = True
        Me.tabSW16.Controls.Add(Me.btnResetSWX)
        Me.tabSW16.Controls.Add(Me.Label69)
        Me.tabSW16.Controls.Add(Me.txtSW16Ver)
        Me.tabSW16.Controls.Add(Me.Panel1)
        Me.tabSW16.Controls.Add(Me.Label52)
        Me.tabSW16.Controls.Add(Me.btnSetSW16ID)
        Me.tabSW16.Controls.Add(Me.Label48)
        Me.tabSW16.Controls.Add(Me.Label50)
        Me.tabSW16.Controls.Add(Me.txtSW16SerialNo)
        Me.tabSW16.Controls.Add(Me.Label51)
        Me.tabSW16.Controls.Add(Me.txtSW16CFLinkID)
        Me.tabSW16.Controls.Add(Me.Status_BKL1)
        Me.tabSW16.Controls.Add(Me.Status_BKL2)
        Me.tabSW16.Controls.Add(Me.Status_BKL4)
        Me.tabSW16.Controls.Add(Me.Status_BKL3)
        Me.tabSW16.Controls.Add(Me.Status_LED16)
        Me.tabSW16.Controls.Add(Me.Status_LED15)
        Me.tabSW16.Controls.Add(Me.Status_LED14)
        Me.tabSW16.Controls.Add(Me.Status_LED13)
        Me.tabSW16.Controls.Add(Me.Status_LED12)
        Me.tabSW16.Controls.Add(Me.Status_LED11)
        Me.tabSW16.Controls.Add(Me.Status_LED10)
        Me.tabSW16.Controls.Add(Me.Status_LED9)
        Me.tabSW16.Controls.Add(Me.Status_LED8)
        Me.tabSW16.Controls.Add(Me.Status_LED7)
        Me.tabSW16.Controls.Add(Me.Status_LED6)
        Me.tabSW16.Controls.Add(Me.Status_LED5)
        Me.tabSW16.Controls.Add(Me.Status_LED4)
        Me.tabSW16.Controls.Add(Me.Status_LED3)
        Me.tabSW16.Controls.Add(Me.Status_LED2)
        Me.tabSW16.Controls.Add(Me.Status_LED1)
        Me.tabSW16.Location = New System.Drawing.Point(4, 25)
        Me.tabSW16.Name = "tabSW16"
        Me.tabSW16.Size = New System.Drawing.Size(1069, 534)
        Me.tabSW16.TabIndex = 7
        Me.tabSW16.Text = "SW16"
        Me.tabSW16.UseVisualStyleBackColor = True
        '
        'btnResetSWX
        '
        Me.btnResetSWX.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetSWX.ForeColor = System.Drawing.Color.Red
        Me.btnResetSWX.Location = New System.Drawing.Point(296, 12)
        Me.btnResetSWX.Name = "btnResetSWX"
        Me.btnResetSWX.Size = New System.Drawing.Size(99, 29)
        Me.btnResetSWX.TabIndex = 226
        Me.btnResetSWX.Text = "Reset"
        Me.btnResetSWX.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(171, 51)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(28, 15)
        Me.Label69.TabIndex = 225
        Me.Label69.Text = "F/W"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSW16Ver
        '
        Me.txtSW16Ver.Location = New System.Drawing.Point(205, 48)
        Me.txtSW16Ver.Name = "txtSW16Ver"
        Me.txtSW16Ver.ReadOnly = True
        Me.txtSW16Ver.Size = New System.Drawing.Size(58, 22)
        Me.txtSW16Ver.TabIndex = 224
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSWDimCOUNT)
        Me.Panel1.Controls.Add(Me.Label62)
        Me.Panel1.Controls.Add(Me.txtSWBlinkCOUNT)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.txtSWRampTime)
        Me.Panel1.Controls.Add(Me.txtSWRampLevel)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.txtSWDimTimeOff)
        Me.Panel1.Controls.Add(Me.txtSWDimTimeOn)
        Me.Panel1.Controls.Add(Me.txtSWDimMAX)
        Me.Panel1.Controls.Add(Me.txtSWDimMIN)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.txtSWBlinkTimeOff)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.txtSWBlinkTimeOn)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.txtSWBlinkMAX)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Controls.Add(Me.txtSWBlinkMIN)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.txtSWPulseLength)
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Location = New System.Drawing.Point(12, 109)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(496, 138)
        Me.Panel1.TabIndex = 178
        '
        'txtSWDimCOUNT
        '
        Me.txtSWDimCOUNT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWDimCOUNT.Location = New System.Drawing.Point(360, 110)
        Me.txtSWDimCOUNT.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtSWDimCOUNT.Name = "txtSWDimCOUNT"
        Me.txtSWDimCOUNT.Size = New System.Drawing.Size(54, 20)
        Me.txtSWDimCOUNT.TabIndex = 155
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(357, 65)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(49, 15)
        Me.Label62.TabIndex = 154
        Me.Label62.Text = "COUNT"
        '
        'txtSWBlinkCOUNT
        '
        Me.txtSWBlinkCOUNT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWBlinkCOUNT.Location = New System.Drawing.Point(360, 84)
        Me.txtSWBlinkCOUNT.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtSWBlinkCOUNT.Name = "txtSWBlinkCOUNT"
        Me.txtSWBlinkCOUNT.Size = New System.Drawing.Size(54, 20)
        Me.txtSWBlinkCOUNT.TabIndex = 153
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(189, 32)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(89, 15)
        Me.Label61.TabIndex = 152
        Me.Label61.Text = "Ramp Time (s)"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSWRampTime
        '
        Me.txtSWRampTime.DecimalPlaces = 1
        Me.txtSWRampTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWRampTime.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWRampTime.Location = New System.Drawing.Point(284, 30)
        Me.txtSWRampTime.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtSWRampTime.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWRampTime.Name = "txtSWRampTime"
        Me.txtSWRampTime.Size = New System.Drawing.Size(69, 20)
        Me.txtSWRampTime.TabIndex = 151
        Me.txtSWRampTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtSWRampLevel
        '
        Me.txtSWRampLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWRampLevel.Location = New System.Drawing.Point(87, 32)
        Me.txtSWRampLevel.Name = "txtSWRampLevel"
        Me.txtSWRampLevel.Size = New System.Drawing.Size(64, 20)
        Me.txtSWRampLevel.TabIndex = 150
        Me.txtSWRampLevel.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(5, 32)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(73, 15)
        Me.Label60.TabIndex = 149
        Me.Label60.Text = "Ramp Level"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSWDimTimeOff
        '
        Me.txtSWDimTimeOff.DecimalPlaces = 1
        Me.txtSWDimTimeOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWDimTimeOff.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWDimTimeOff.Location = New System.Drawing.Point(267, 110)
        Me.txtSWDimTimeOff.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtSWDimTimeOff.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWDimTimeOff.Name = "txtSWDimTimeOff"
        Me.txtSWDimTimeOff.Size = New System.Drawing.Size(69, 20)
        Me.txtSWDimTimeOff.TabIndex = 148
        Me.txtSWDimTimeOff.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtSWDimTimeOn
        '
        Me.txtSWDimTimeOn.DecimalPlaces = 1
        Me.txtSWDimTimeOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWDimTimeOn.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWDimTimeOn.Location = New System.Drawing.Point(174, 110)
        Me.txtSWDimTimeOn.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtSWDimTimeOn.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWDimTimeOn.Name = "txtSWDimTimeOn"
        Me.txtSWDimTimeOn.Size = New System.Drawing.Size(69, 20)
        Me.txtSWDimTimeOn.TabIndex = 147
        Me.txtSWDimTimeOn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtSWDimMAX
        '
        Me.txtSWDimMAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWDimMAX.Location = New System.Drawing.Point(111, 110)
        Me.txtSWDimMAX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSWDimMAX.Name = "txtSWDimMAX"
        Me.txtSWDimMAX.Size = New System.Drawing.Size(54, 20)
        Me.txtSWDimMAX.TabIndex = 146
        Me.txtSWDimMAX.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'txtSWDimMIN
        '
        Me.txtSWDimMIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWDimMIN.Location = New System.Drawing.Point(51, 110)
        Me.txtSWDimMIN.Name = "txtSWDimMIN"
        Me.txtSWDimMIN.Size = New System.Drawing.Size(54, 20)
        Me.txtSWDimMIN.TabIndex = 145
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(11, 110)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(30, 15)
        Me.Label53.TabIndex = 144
        Me.Label53.Text = "Dim"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(264, 65)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(70, 15)
        Me.Label59.TabIndex = 143
        Me.Label59.Text = "Time Off (s)"
        '
        'txtSWBlinkTimeOff
        '
        Me.txtSWBlinkTimeOff.DecimalPlaces = 1
        Me.txtSWBlinkTimeOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWBlinkTimeOff.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWBlinkTimeOff.Location = New System.Drawing.Point(267, 84)
        Me.txtSWBlinkTimeOff.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtSWBlinkTimeOff.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWBlinkTimeOff.Name = "txtSWBlinkTimeOff"
        Me.txtSWBlinkTimeOff.Size = New System.Drawing.Size(69, 20)
        Me.txtSWBlinkTimeOff.TabIndex = 142
        Me.txtSWBlinkTimeOff.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(171, 65)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(71, 15)
        Me.Label58.TabIndex = 141
        Me.Label58.Text = "Time On (s)"
        '
        'txtSWBlinkTimeOn
        '
        Me.txtSWBlinkTimeOn.DecimalPlaces = 1
        Me.txtSWBlinkTimeOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWBlinkTimeOn.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWBlinkTimeOn.Location = New System.Drawing.Point(174, 84)
        Me.txtSWBlinkTimeOn.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtSWBlinkTimeOn.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWBlinkTimeOn.Name = "txtSWBlinkTimeOn"
        Me.txtSWBlinkTimeOn.Size = New System.Drawing.Size(69, 20)
        Me.txtSWBlinkTimeOn.TabIndex = 140
        Me.txtSWBlinkTimeOn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(108, 65)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(33, 15)
        Me.Label57.TabIndex = 139
        Me.Label57.Text = "MAX"
        '
        'txtSWBlinkMAX
        '
        Me.txtSWBlinkMAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWBlinkMAX.Location = New System.Drawing.Point(111, 84)
        Me.txtSWBlinkMAX.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSWBlinkMAX.Name = "txtSWBlinkMAX"
        Me.txtSWBlinkMAX.Size = New System.Drawing.Size(54, 20)
        Me.txtSWBlinkMAX.TabIndex = 138
        Me.txtSWBlinkMAX.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(48, 65)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(30, 15)
        Me.Label56.TabIndex = 137
        Me.Label56.Text = "MIN"
        '
        'txtSWBlinkMIN
        '
        Me.txtSWBlinkMIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWBlinkMIN.Location = New System.Drawing.Point(51, 84)
        Me.txtSWBlinkMIN.Name = "txtSWBlinkMIN"
        Me.txtSWBlinkMIN.Size = New System.Drawing.Size(54, 20)
        Me.txtSWBlinkMIN.TabIndex = 136
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(11, 84)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(34, 15)
        Me.Label55.TabIndex = 135
        Me.Label55.Text = "Blink"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSWPulseLength
        '
        Me.txtSWPulseLength.DecimalPlaces = 1
        Me.txtSWPulseLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSWPulseLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWPulseLength.Location = New System.Drawing.Point(87, 3)
        Me.txtSWPulseLength.Maximum = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtSWPulseLength.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSWPulseLength.Name = "txtSWPulseLength"
        Me.txtSWPulseLength.Size = New System.Drawing.Size(64, 20)
        Me.txtSWPulseLength.TabIndex = 134
        Me.txtSWPulseLength.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(23, 8)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(55, 15)
        Me.Label54.TabIndex = 133
        Me.Label54.Text = "Pulse (s)"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(640, 133)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(83, 42)
        Me.Label52.TabIndex = 176
        Me.Label52.Text = "Backlight LED"
        '
        'btnSetSW16ID
        '
        Me.btnSetSW16ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetSW16ID.ForeColor = System.Drawing.Color.Blue
        Me.btnSetSW16ID.Location = New System.Drawing.Point(161, 15)
        Me.btnSetSW16ID.Name = "btnSetSW16ID"
        Me.btnSetSW16ID.Size = New System.Drawing.Size(88, 23)
        Me.btnSetSW16ID.TabIndex = 155
        Me.btnSetSW16ID.Text = "Set ID"
        Me.btnSetSW16ID.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(21, 19)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 15)
        Me.Label48.TabIndex = 151
        Me.Label48.Text = "CFLink ID"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(54, 48)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(27, 15)
        Me.Label50.TabIndex = 152
        Me.Label50.Text = "S/N"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSW16SerialNo
        '
        Me.txtSW16SerialNo.Location = New System.Drawing.Point(87, 48)
        Me.txtSW16SerialNo.Name = "txtSW16SerialNo"
        Me.txtSW16SerialNo.ReadOnly = True
        Me.txtSW16SerialNo.Size = New System.Drawing.Size(70, 22)
        Me.txtSW16SerialNo.TabIndex = 153
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(9, 82)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(499, 20)
        Me.Label51.TabIndex = 150
        Me.Label51.Text = "Port Testing"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSW16CFLinkID
        '
        Me.txtSW16CFLinkID.Hexadecimal = True
        Me.txtSW16CFLinkID.Location = New System.Drawing.Point(87, 16)
        Me.txtSW16CFLinkID.Maximum = New Decimal(New Integer() {239, 0, 0, 0})
        Me.txtSW16CFLinkID.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtSW16CFLinkID.Name = "txtSW16CFLinkID"
        Me.txtSW16CFLinkID.Size = New System.Drawing.Size(64, 22)
        Me.txtSW16CFLinkID.TabIndex = 213
        Me.txtSW16CFLinkID.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Status_BKL1
        '
        Me.Status_BKL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_BKL1.Location = New System.Drawing.Point(729, 7)
        Me.Status_BKL1.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_BKL1.Name = "Status_BKL1"
        Me.Status_BKL1.Size = New System.Drawing.Size(61, 240)
        Me.Status_BKL1.TabIndex = 175
        '
        'Status_BKL2
        '
        Me.Status_BKL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_BKL2.Location = New System.Drawing.Point(790, 7)
        Me.Status_BKL2.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_BKL2.Name = "Status_BKL2"
        Me.Status_BKL2.Size = New System.Drawing.Size(61, 240)
        Me.Status_BKL2.TabIndex = 174
        '
        'Status_BKL4
        '
        Me.Status_BKL4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_BKL4.Location = New System.Drawing.Point(912, 7)
        Me.Status_BKL4.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_BKL4.Name = "Status_BKL4"
        Me.Status_BKL4.Size = New System.Drawing.Size(61, 240)
        Me.Status_BKL4.TabIndex = 173
        '
        'Status_BKL3
        '
        Me.Status_BKL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_BKL3.Location = New System.Drawing.Point(851, 7)
        Me.Status_BKL3.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_BKL3.Name = "Status_BKL3"
        Me.Status_BKL3.Size = New System.Drawing.Size(61, 240)
        Me.Status_BKL3.TabIndex = 172
        '
        'Status_LED16
        '
        Me.Status_LED16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED16.Location = New System.Drawing.Point(912, 264)
        Me.Status_LED16.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED16.Name = "Status_LED16"
        Me.Status_LED16.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED16.TabIndex = 171
        '
        'Status_LED15
        '
        Me.Status_LED15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED15.Location = New System.Drawing.Point(852, 264)
        Me.Status_LED15.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED15.Name = "Status_LED15"
        Me.Status_LED15.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED15.TabIndex = 170
        '
        'Status_LED14
        '
        Me.Status_LED14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED14.Location = New System.Drawing.Point(792, 264)
        Me.Status_LED14.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED14.Name = "Status_LED14"
        Me.Status_LED14.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED14.TabIndex = 169
        '
        'Status_LED13
        '
        Me.Status_LED13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED13.Location = New System.Drawing.Point(732, 264)
        Me.Status_LED13.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED13.Name = "Status_LED13"
        Me.Status_LED13.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED13.TabIndex = 168
        '
        'Status_LED12
        '
        Me.Status_LED12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED12.Location = New System.Drawing.Point(672, 264)
        Me.Status_LED12.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED12.Name = "Status_LED12"
        Me.Status_LED12.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED12.TabIndex = 167
        '
        'Status_LED11
        '
        Me.Status_LED11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED11.Location = New System.Drawing.Point(612, 264)
        Me.Status_LED11.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED11.Name = "Status_LED11"
        Me.Status_LED11.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED11.TabIndex = 166
        '
        'Status_LED10
        '
        Me.Status_LED10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED10.Location = New System.Drawing.Point(552, 264)
        Me.Status_LED10.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED10.Name = "Status_LED10"
        Me.Status_LED10.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED10.TabIndex = 165
        '
        'Status_LED9
        '
        Me.Status_LED9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED9.Location = New System.Drawing.Point(492, 264)
        Me.Status_LED9.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED9.Name = "Status_LED9"
        Me.Status_LED9.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED9.TabIndex = 164
        '
        'Status_LED8
        '
        Me.Status_LED8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED8.Location = New System.Drawing.Point(432, 264)
        Me.Status_LED8.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED8.Name = "Status_LED8"
        Me.Status_LED8.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED8.TabIndex = 163
        '
        'Status_LED7
        '
        Me.Status_LED7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED7.Location = New System.Drawing.Point(372, 264)
        Me.Status_LED7.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED7.Name = "Status_LED7"
        Me.Status_LED7.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED7.TabIndex = 162
        '
        'Status_LED6
        '
        Me.Status_LED6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED6.Location = New System.Drawing.Point(312, 264)
        Me.Status_LED6.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED6.Name = "Status_LED6"
        Me.Status_LED6.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED6.TabIndex = 161
        '
        'Status_LED5
        '
        Me.Status_LED5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED5.Location = New System.Drawing.Point(252, 264)
        Me.Status_LED5.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED5.Name = "Status_LED5"
        Me.Status_LED5.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED5.TabIndex = 160
        '
        'Status_LED4
        '
        Me.Status_LED4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED4.Location = New System.Drawing.Point(192, 264)
        Me.Status_LED4.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED4.Name = "Status_LED4"
        Me.Status_LED4.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED4.TabIndex = 159
        '
        'Status_LED3
        '
        Me.Status_LED3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED3.Location = New System.Drawing.Point(132, 264)
        Me.Status_LED3.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED3.Name = "Status_LED3"
        Me.Status_LED3.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED3.TabIndex = 158
        '
        'Status_LED2
        '
        Me.Status_LED2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED2.Location = New System.Drawing.Point(72, 264)
        Me.Status_LED2.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED2.Name = "Status_LED2"
        Me.Status_LED2.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED2.TabIndex = 157
        '
        'Status_LED1
        '
        Me.Status_LED1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_LED1.Location = New System.Drawing.Point(12, 264)
        Me.Status_LED1.Margin = New System.Windows.Forms.Padding(4)
        Me.Status_LED1.Name = "Status_LED1"
        Me.Status_LED1.Size = New System.Drawing.Size(61, 240)
        Me.Status_LED1.TabIndex = 156
        '
        'tabFirmware
        '
        Me.tabFirmware.AutoScroll = True
        Me.tabFirmware.Controls.Add(Me.Label272)
        Me.tabFirmware.Controls.Add(Me.btnCancelUpload)
        Me.tabFirmware.Controls.Add(Me.btnStartUpload)
        Me.tabFirmware.Controls.Add(Me.progFirmware)
        Me.tabFirmware.Controls.Add(Me.btnCheck)
        Me.tabFirmware.Controls.Add(Me.cboFirmware)
        Me.tabFirmware.Controls.Add(Me.txtSerialNum)
        Me.tabFirmware.Controls.Add(Me.lblSerialNum)
        Me.tabFirmware.Controls.Add(Me.Label271)
        Me.tabFirmware.Controls.Add(Me.txtCurrentFirmware)
        Me.tabFirmware.Controls.Add(Me.lblCurrentFirmware)
        Me.tabFirmware.Controls.Add(Me.taskFirmware)
        Me.tabFirmware.Location = New System.Drawing.Point(4, 25)
        Me.tabFirmware.Name = "tabFirmware"
        Me.tabFirmware.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFirmware.Size = New System.Drawing.Size(1069, 534)
        Me.tabFirmware.TabIndex = 14
        Me.tabFirmware.Text = "Update Firmware"
        Me.tabFirmware.UseVisualStyleBackColor = True
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(10, 155)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(160, 16)
        Me.Label272.TabIndex = 237
        Me.Label272.Text = "Firmware Upload Tasks:"
        '
        'btnCancelUpload
        '
        Me.btnCancelUpload.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancelUpload.Enabled = False
        Me.btnCancelUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelUpload.ForeColor = System.Drawing.Color.Red
        Me.btnCancelUpload.Location = New System.Drawing.Point(228, 118)
        Me.btnCancelUpload.Name = "btnCancelUpload"
        Me.btnCancelUpload.Size = New System.Drawing.Size(191, 29)
        Me.btnCancelUpload.TabIndex = 236
        Me.btnCancelUpload.Text = "Cancel Upload"
        Me.btnCancelUpload.UseVisualStyleBackColor = False
        '
        'btnStartUpload
        '
        Me.btnStartUpload.BackColor = System.Drawing.SystemColors.Control
        Me.btnStartUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartUpload.ForeColor = System.Drawing.Color.Blue
        Me.btnStartUpload.Location = New System.Drawing.Point(228, 86)
        Me.btnStartUpload.Name = "btnStartUpload"
        Me.btnStartUpload.Size = New System.Drawing.Size(191, 29)
        Me.btnStartUpload.TabIndex = 235
        Me.btnStartUpload.Text = "Start Firmware Upload"
        Me.btnStartUpload.UseVisualStyleBackColor = False
        '
        'progFirmware
        '
        Me.progFirmware.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.progFirmware.ForeColor = System.Drawing.Color.LawnGreen
        Me.progFirmware.Location = New System.Drawing.Point(3, 514)
        Me.progFirmware.Name = "progFirmware"
        Me.progFirmware.Size = New System.Drawing.Size(1063, 17)
        Me.progFirmware.TabIndex = 233
        '
        'btnCheck
        '
        Me.btnCheck.Location = New System.Drawing.Point(228, 56)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(191, 26)
        Me.btnCheck.TabIndex = 232
        Me.btnCheck.Text = "Check for new firmware..."
        Me.btnCheck.UseVisualStyleBackColor = True
        '
        'cboFirmware
        '
        Me.cboFirmware.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFirmware.FormattingEnabled = True
        Me.cboFirmware.Location = New System.Drawing.Point(153, 57)
        Me.cboFirmware.Name = "cboFirmware"
        Me.cboFirmware.Size = New System.Drawing.Size(69, 24)
        Me.cboFirmware.TabIndex = 231
        '
        'txtSerialNum
        '
        Me.txtSerialNum.Location = New System.Drawing.Point(332, 9)
        Me.txtSerialNum.Name = "txtSerialNum"
        Me.txtSerialNum.ReadOnly = True
        Me.txtSerialNum.Size = New System.Drawing.Size(87, 22)
        Me.txtSerialNum.TabIndex = 229
        '
        'lblSerialNum
        '
        Me.lblSerialNum.AutoSize = True
        Me.lblSerialNum.Location = New System.Drawing.Point(222, 12)
        Me.lblSerialNum.Name = "lblSerialNum"
        Me.lblSerialNum.Size = New System.Drawing.Size(104, 16)
        Me.lblSerialNum.TabIndex = 228
        Me.lblSerialNum.Text = "Serial Number:"
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(6, 61)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(144, 16)
        Me.Label271.TabIndex = 226
        Me.Label271.Text = "Select new firmware:"
        '
        'txtCurrentFirmware
        '
        Me.txtCurrentFirmware.Location = New System.Drawing.Point(141, 9)
        Me.txtCurrentFirmware.Name = "txtCurrentFirmware"
        Me.txtCurrentFirmware.ReadOnly = True
        Me.txtCurrentFirmware.Size = New System.Drawing.Size(58, 22)
        Me.txtCurrentFirmware.TabIndex = 225
        '
        'lblCurrentFirmware
        '
        Me.lblCurrentFirmware.AutoSize = True
        Me.lblCurrentFirmware.Location = New System.Drawing.Point(10, 12)
        Me.lblCurrentFirmware.Name = "lblCurrentFirmware"
        Me.lblCurrentFirmware.Size = New System.Drawing.Size(124, 16)
        Me.lblCurrentFirmware.TabIndex = 0
        Me.lblCurrentFirmware.Text = "Current Firmware:"
        '
        'taskFirmware
        '
        Me.taskFirmware.AutoScroll = True
        Me.taskFirmware.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.taskFirmware.Location = New System.Drawing.Point(9, 177)
        Me.taskFirmware.Name = "taskFirmware"
        Me.taskFirmware.Size = New System.Drawing.Size(410, 134)
        Me.taskFirmware.TabIndex = 230
        '
        'tabExport
        '
        Me.tabExport.Controls.Add(Me.progExport)
        Me.tabExport.Controls.Add(Me.taskExport)
        Me.tabExport.Location = New System.Drawing.Point(4, 25)
        Me.tabExport.Name = "tabExport"
        Me.tabExport.Padding = New System.Windows.Forms.Padding(3)
        Me.tabExport.Size = New System.Drawing.Size(1069, 534)
        Me.tabExport.TabIndex = 15
        Me.tabExport.Text = "Discovery Export"
        Me.tabExport.UseVisualStyleBackColor = True
        '
        'progExport
        '
        Me.progExport.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.progExport.Location = New System.Drawing.Point(3, 514)
        Me.progExport.Name = "progExport"
        Me.progExport.Size = New System.Drawing.Size(1063, 17)
        Me.progExport.TabIndex = 1
        '
        'taskExport
        '
        Me.taskExport.AutoScroll = True
        Me.taskExport.Location = New System.Drawing.Point(17, 17)
        Me.taskExport.Name = "taskExport"
        Me.taskExport.Size = New System.Drawing.Size(400, 177)
        Me.taskExport.TabIndex = 0
        Me.taskExport.TaskItems.AddRange(New String() {"Refresh discovered device configurations.", "Export each network as a separate file."})
        '
        'tabCFSolo
        '
        Me.tabCFSolo.AutoScroll = True
        Me.tabCFSolo.Controls.Add(Me.btnCFSoloReset)
        Me.tabCFSolo.Controls.Add(Me.btnCFSoloSave)
        Me.tabCFSolo.Controls.Add(Me.GroupBox26)
        Me.tabCFSolo.Controls.Add(Me.btnCFSoloRefresh)
        Me.tabCFSolo.Controls.Add(Me.GroupBox27)
        Me.tabCFSolo.Controls.Add(Me.btnCFSoloSetID)
        Me.tabCFSolo.Controls.Add(Me.txtCFSoloMAC)
        Me.tabCFSolo.Controls.Add(Me.GroupBox28)
        Me.tabCFSolo.Controls.Add(Me.txtCFSoloSerialNo)
        Me.tabCFSolo.Controls.Add(Me.Label290)
        Me.tabCFSolo.Controls.Add(Me.Label291)
        Me.tabCFSolo.Controls.Add(Me.Label292)
        Me.tabCFSolo.Controls.Add(Me.Label293)
        Me.tabCFSolo.Controls.Add(Me.txtCFSoloVer)
        Me.tabCFSolo.Controls.Add(Me.txtCFSoloCFLinkID)
        Me.tabCFSolo.Location = New System.Drawing.Point(4, 25)
        Me.tabCFSolo.Name = "tabCFSolo"
        Me.tabCFSolo.Size = New System.Drawing.Size(1069, 534)
        Me.tabCFSolo.TabIndex = 16
        Me.tabCFSolo.Text = "CF Solo"
        Me.tabCFSolo.UseVisualStyleBackColor = True
        '
        'btnCFSoloReset
        '
        Me.btnCFSoloReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCFSoloReset.ForeColor = System.Drawing.Color.Red
        Me.btnCFSoloReset.Location = New System.Drawing.Point(647, 282)
        Me.btnCFSoloReset.Name = "btnCFSoloReset"
        Me.btnCFSoloReset.Size = New System.Drawing.Size(99, 29)
        Me.btnCFSoloReset.TabIndex = 196
        Me.btnCFSoloReset.Text = "Reset"
        Me.btnCFSoloReset.UseVisualStyleBackColor = True
        '
        'btnCFSoloSave
        '
        Me.btnCFSoloSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCFSoloSave.ForeColor = System.Drawing.Color.Blue
        Me.btnCFSoloSave.Location = New System.Drawing.Point(647, 371)
        Me.btnCFSoloSave.Name = "btnCFSoloSave"
        Me.btnCFSoloSave.Size = New System.Drawing.Size(99, 29)
        Me.btnCFSoloSave.TabIndex = 216
        Me.btnCFSoloSave.Text = "Save"
        Me.btnCFSoloSave.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.cboCFSoloCOM)
        Me.GroupBox26.Controls.Add(Me.Label273)
        Me.GroupBox26.Controls.Add(Me.Label274)
        Me.GroupBox26.Controls.Add(Me.pnlCFSoloCOM)
        Me.GroupBox26.Controls.Add(Me.Label275)
        Me.GroupBox26.Controls.Add(Me.Label276)
        Me.GroupBox26.Controls.Add(Me.Label277)
    End Sub

End Class
