<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnRecalcuate = New System.Windows.Forms.Button()
        Me.txtPreRetCons = New System.Windows.Forms.TextBox()
        Me.txtPostRetCons = New System.Windows.Forms.TextBox()
        Me.txtFloorArea = New System.Windows.Forms.TextBox()
        Me.txtEnCost = New System.Windows.Forms.TextBox()
        Me.txtPreRetRent = New System.Windows.Forms.TextBox()
        Me.txtPostRetRent = New System.Windows.Forms.TextBox()
        Me.txt3YrRentIncr = New System.Windows.Forms.TextBox()
        Me.txtDiscRate = New System.Windows.Forms.TextBox()
        Me.txtCO2TaxRate = New System.Windows.Forms.TextBox()
        Me.comboPreRet = New System.Windows.Forms.ComboBox()
        Me.comboPostRet = New System.Windows.Forms.ComboBox()
        Me.txtEnSaved = New System.Windows.Forms.TextBox()
        Me.txtEnSav25Y = New System.Windows.Forms.TextBox()
        Me.txtPreRetkgCO2 = New System.Windows.Forms.TextBox()
        Me.txtPostRetkgCO2 = New System.Windows.Forms.TextBox()
        Me.preRetCO2PY = New System.Windows.Forms.TextBox()
        Me.postRetCO2PY = New System.Windows.Forms.TextBox()
        Me.txtTntPreRetTaxPC = New System.Windows.Forms.TextBox()
        Me.txtTntPostRetTaxPC = New System.Windows.Forms.TextBox()
        Me.txtPreRetCO2taxPM = New System.Windows.Forms.TextBox()
        Me.txtPostRetCO2TaxPM = New System.Windows.Forms.TextBox()
        Me.txtCO2Redn25Y = New System.Windows.Forms.TextBox()
        Me.txtNPVEnSav = New System.Windows.Forms.TextBox()
        Me.txtNPVTaxRedn = New System.Windows.Forms.TextBox()
        Me.txtNPVRentInc = New System.Windows.Forms.TextBox()
        Me.txtNPVLossGain = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.btnInstructions = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtYrsStaying = New System.Windows.Forms.TextBox()
        Me.lblInterimLossgain = New System.Windows.Forms.Label()
        Me.txtInterimLossGain = New System.Windows.Forms.TextBox()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtEnCostPost = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtEnCostSav = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(43, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(198, 53)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pre-retrofit consumption (kWh/m2/y)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(43, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(198, 53)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Post-retrofit consumption (kWh/m2/y)"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(43, 187)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(198, 39)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Floor Area (m2)"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(44, 234)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 55)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Pre-retrofit energy source"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(43, 332)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 41)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Post-retrofit energy source"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(43, 289)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(237, 33)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Pre-retrofit energy cost (€/kWh)"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(44, 426)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(198, 53)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Pre-retrofit basic rent (€/month)"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(44, 479)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(198, 53)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Post-retrofit basic rent (€/month)"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(44, 532)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(198, 30)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "3-yearly rent increase (%)"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(44, 571)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(198, 30)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Your discount rate (%)"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(44, 611)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(198, 30)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Carbon tax rate (€/tCO2)"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(400, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(192, 43)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Reduction in consumption (kWh/m2/y)"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox1.Location = New System.Drawing.Point(373, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 625)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(400, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(192, 43)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Energy saved over 25 years (kWh)"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(400, 197)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(192, 43)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Pre-retrofit CO2 emission rate (kgCO2/m2/y)"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(401, 256)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(215, 43)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Post-retrofit CO2 emission rate (kgCO2/m2/y)"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(400, 311)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(192, 43)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Pre-retrofit annual CO2 emissions (tCO2/y)"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(400, 417)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(192, 43)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Pre-retrofit tenant percentage of CO2 tax "
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(400, 526)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(192, 43)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Pre-retrofit monthy CO2 tax (€/month)"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(400, 635)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(192, 43)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "CO2 reduction over 25 years (tCO2)"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(400, 364)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(192, 43)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Post-retrofit annual CO2 emissions (tCO2/y)"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(400, 470)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(192, 43)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Post-retrofit tenant percentage of CO2 tax "
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(400, 580)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(192, 43)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "Post-retrofit monthy CO2 tax (€/month)"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox2.Location = New System.Drawing.Point(736, 22)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(10, 617)
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(774, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(281, 62)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Net present value of 25 years’ worth of energy savings (€)"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(774, 159)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(281, 74)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Net present value of 25 years’ worth of carbon tax reduction (€)"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(774, 229)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(263, 64)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "Net present value of 25 years’ worth of rent increase (€)"
        '
        'btnRecalcuate
        '
        Me.btnRecalcuate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnRecalcuate.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecalcuate.Location = New System.Drawing.Point(875, 31)
        Me.btnRecalcuate.Name = "btnRecalcuate"
        Me.btnRecalcuate.Size = New System.Drawing.Size(190, 41)
        Me.btnRecalcuate.TabIndex = 30
        Me.btnRecalcuate.Text = "Re-calculate all"
        Me.btnRecalcuate.UseVisualStyleBackColor = False
        '
        'txtPreRetCons
        '
        Me.txtPreRetCons.Location = New System.Drawing.Point(273, 83)
        Me.txtPreRetCons.Name = "txtPreRetCons"
        Me.txtPreRetCons.Size = New System.Drawing.Size(69, 26)
        Me.txtPreRetCons.TabIndex = 31
        Me.txtPreRetCons.Text = "140"
        '
        'txtPostRetCons
        '
        Me.txtPostRetCons.Location = New System.Drawing.Point(273, 134)
        Me.txtPostRetCons.Name = "txtPostRetCons"
        Me.txtPostRetCons.Size = New System.Drawing.Size(66, 26)
        Me.txtPostRetCons.TabIndex = 32
        Me.txtPostRetCons.Text = "70"
        '
        'txtFloorArea
        '
        Me.txtFloorArea.Location = New System.Drawing.Point(272, 187)
        Me.txtFloorArea.Name = "txtFloorArea"
        Me.txtFloorArea.Size = New System.Drawing.Size(67, 26)
        Me.txtFloorArea.TabIndex = 33
        Me.txtFloorArea.Text = "80"
        '
        'txtEnCost
        '
        Me.txtEnCost.Location = New System.Drawing.Point(277, 286)
        Me.txtEnCost.Name = "txtEnCost"
        Me.txtEnCost.Size = New System.Drawing.Size(67, 26)
        Me.txtEnCost.TabIndex = 34
        Me.txtEnCost.Text = "0.12"
        '
        'txtPreRetRent
        '
        Me.txtPreRetRent.Location = New System.Drawing.Point(273, 433)
        Me.txtPreRetRent.Name = "txtPreRetRent"
        Me.txtPreRetRent.Size = New System.Drawing.Size(67, 26)
        Me.txtPreRetRent.TabIndex = 35
        Me.txtPreRetRent.Text = "480"
        '
        'txtPostRetRent
        '
        Me.txtPostRetRent.Location = New System.Drawing.Point(273, 486)
        Me.txtPostRetRent.Name = "txtPostRetRent"
        Me.txtPostRetRent.Size = New System.Drawing.Size(66, 26)
        Me.txtPostRetRent.TabIndex = 36
        Me.txtPostRetRent.Text = "620"
        '
        'txt3YrRentIncr
        '
        Me.txt3YrRentIncr.Location = New System.Drawing.Point(272, 529)
        Me.txt3YrRentIncr.Name = "txt3YrRentIncr"
        Me.txt3YrRentIncr.Size = New System.Drawing.Size(67, 26)
        Me.txt3YrRentIncr.TabIndex = 37
        Me.txt3YrRentIncr.Text = "15"
        '
        'txtDiscRate
        '
        Me.txtDiscRate.Location = New System.Drawing.Point(272, 568)
        Me.txtDiscRate.Name = "txtDiscRate"
        Me.txtDiscRate.Size = New System.Drawing.Size(67, 26)
        Me.txtDiscRate.TabIndex = 38
        Me.txtDiscRate.Text = "6"
        '
        'txtCO2TaxRate
        '
        Me.txtCO2TaxRate.Location = New System.Drawing.Point(272, 608)
        Me.txtCO2TaxRate.Name = "txtCO2TaxRate"
        Me.txtCO2TaxRate.Size = New System.Drawing.Size(67, 26)
        Me.txtCO2TaxRate.TabIndex = 39
        Me.txtCO2TaxRate.Text = "30"
        '
        'comboPreRet
        '
        Me.comboPreRet.FormattingEnabled = True
        Me.comboPreRet.Items.AddRange(New Object() {"Gas", "Oil", "Coal", "Wood pellets", "Electricity"})
        Me.comboPreRet.Location = New System.Drawing.Point(216, 242)
        Me.comboPreRet.Name = "comboPreRet"
        Me.comboPreRet.Size = New System.Drawing.Size(128, 28)
        Me.comboPreRet.TabIndex = 40
        Me.comboPreRet.Text = "Gas"
        '
        'comboPostRet
        '
        Me.comboPostRet.FormattingEnabled = True
        Me.comboPostRet.Items.AddRange(New Object() {"Gas", "Oil", "Coal", "Wood pellets", "Electricity"})
        Me.comboPostRet.Location = New System.Drawing.Point(216, 332)
        Me.comboPostRet.Name = "comboPostRet"
        Me.comboPostRet.Size = New System.Drawing.Size(128, 28)
        Me.comboPostRet.TabIndex = 41
        Me.comboPostRet.Text = "Gas"
        '
        'txtEnSaved
        '
        Me.txtEnSaved.Location = New System.Drawing.Point(640, 55)
        Me.txtEnSaved.Name = "txtEnSaved"
        Me.txtEnSaved.ReadOnly = True
        Me.txtEnSaved.Size = New System.Drawing.Size(58, 26)
        Me.txtEnSaved.TabIndex = 42
        '
        'txtEnSav25Y
        '
        Me.txtEnSav25Y.Location = New System.Drawing.Point(608, 144)
        Me.txtEnSav25Y.Name = "txtEnSav25Y"
        Me.txtEnSav25Y.ReadOnly = True
        Me.txtEnSav25Y.Size = New System.Drawing.Size(90, 26)
        Me.txtEnSav25Y.TabIndex = 43
        '
        'txtPreRetkgCO2
        '
        Me.txtPreRetkgCO2.Location = New System.Drawing.Point(640, 205)
        Me.txtPreRetkgCO2.Name = "txtPreRetkgCO2"
        Me.txtPreRetkgCO2.ReadOnly = True
        Me.txtPreRetkgCO2.Size = New System.Drawing.Size(58, 26)
        Me.txtPreRetkgCO2.TabIndex = 44
        '
        'txtPostRetkgCO2
        '
        Me.txtPostRetkgCO2.Location = New System.Drawing.Point(640, 259)
        Me.txtPostRetkgCO2.Name = "txtPostRetkgCO2"
        Me.txtPostRetkgCO2.ReadOnly = True
        Me.txtPostRetkgCO2.Size = New System.Drawing.Size(58, 26)
        Me.txtPostRetkgCO2.TabIndex = 45
        '
        'preRetCO2PY
        '
        Me.preRetCO2PY.Location = New System.Drawing.Point(640, 314)
        Me.preRetCO2PY.Name = "preRetCO2PY"
        Me.preRetCO2PY.ReadOnly = True
        Me.preRetCO2PY.Size = New System.Drawing.Size(57, 26)
        Me.preRetCO2PY.TabIndex = 46
        '
        'postRetCO2PY
        '
        Me.postRetCO2PY.Location = New System.Drawing.Point(640, 367)
        Me.postRetCO2PY.Name = "postRetCO2PY"
        Me.postRetCO2PY.ReadOnly = True
        Me.postRetCO2PY.Size = New System.Drawing.Size(58, 26)
        Me.postRetCO2PY.TabIndex = 47
        '
        'txtTntPreRetTaxPC
        '
        Me.txtTntPreRetTaxPC.Location = New System.Drawing.Point(640, 424)
        Me.txtTntPreRetTaxPC.Name = "txtTntPreRetTaxPC"
        Me.txtTntPreRetTaxPC.ReadOnly = True
        Me.txtTntPreRetTaxPC.Size = New System.Drawing.Size(58, 26)
        Me.txtTntPreRetTaxPC.TabIndex = 48
        '
        'txtTntPostRetTaxPC
        '
        Me.txtTntPostRetTaxPC.Location = New System.Drawing.Point(640, 470)
        Me.txtTntPostRetTaxPC.Name = "txtTntPostRetTaxPC"
        Me.txtTntPostRetTaxPC.ReadOnly = True
        Me.txtTntPostRetTaxPC.Size = New System.Drawing.Size(58, 26)
        Me.txtTntPostRetTaxPC.TabIndex = 49
        '
        'txtPreRetCO2taxPM
        '
        Me.txtPreRetCO2taxPM.Location = New System.Drawing.Point(640, 527)
        Me.txtPreRetCO2taxPM.Name = "txtPreRetCO2taxPM"
        Me.txtPreRetCO2taxPM.ReadOnly = True
        Me.txtPreRetCO2taxPM.Size = New System.Drawing.Size(58, 26)
        Me.txtPreRetCO2taxPM.TabIndex = 50
        '
        'txtPostRetCO2TaxPM
        '
        Me.txtPostRetCO2TaxPM.Location = New System.Drawing.Point(640, 583)
        Me.txtPostRetCO2TaxPM.Name = "txtPostRetCO2TaxPM"
        Me.txtPostRetCO2TaxPM.ReadOnly = True
        Me.txtPostRetCO2TaxPM.Size = New System.Drawing.Size(56, 26)
        Me.txtPostRetCO2TaxPM.TabIndex = 51
        '
        'txtCO2Redn25Y
        '
        Me.txtCO2Redn25Y.Location = New System.Drawing.Point(640, 637)
        Me.txtCO2Redn25Y.Name = "txtCO2Redn25Y"
        Me.txtCO2Redn25Y.ReadOnly = True
        Me.txtCO2Redn25Y.Size = New System.Drawing.Size(56, 26)
        Me.txtCO2Redn25Y.TabIndex = 52
        '
        'txtNPVEnSav
        '
        Me.txtNPVEnSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNPVEnSav.Location = New System.Drawing.Point(1090, 108)
        Me.txtNPVEnSav.Name = "txtNPVEnSav"
        Me.txtNPVEnSav.ReadOnly = True
        Me.txtNPVEnSav.Size = New System.Drawing.Size(73, 26)
        Me.txtNPVEnSav.TabIndex = 53
        '
        'txtNPVTaxRedn
        '
        Me.txtNPVTaxRedn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNPVTaxRedn.Location = New System.Drawing.Point(1090, 169)
        Me.txtNPVTaxRedn.Name = "txtNPVTaxRedn"
        Me.txtNPVTaxRedn.ReadOnly = True
        Me.txtNPVTaxRedn.Size = New System.Drawing.Size(74, 26)
        Me.txtNPVTaxRedn.TabIndex = 54
        '
        'txtNPVRentInc
        '
        Me.txtNPVRentInc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNPVRentInc.Location = New System.Drawing.Point(1090, 235)
        Me.txtNPVRentInc.Name = "txtNPVRentInc"
        Me.txtNPVRentInc.ReadOnly = True
        Me.txtNPVRentInc.Size = New System.Drawing.Size(73, 26)
        Me.txtNPVRentInc.TabIndex = 55
        '
        'txtNPVLossGain
        '
        Me.txtNPVLossGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNPVLossGain.Location = New System.Drawing.Point(1090, 291)
        Me.txtNPVLossGain.Name = "txtNPVLossGain"
        Me.txtNPVLossGain.ReadOnly = True
        Me.txtNPVLossGain.Size = New System.Drawing.Size(72, 26)
        Me.txtNPVLossGain.TabIndex = 56
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(774, 291)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(291, 53)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "In 25 years you will make a loss of net present value (€)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(62, 716)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(17, 20)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = ".."
        '
        'btnInstructions
        '
        Me.btnInstructions.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInstructions.Location = New System.Drawing.Point(47, 22)
        Me.btnInstructions.Name = "btnInstructions"
        Me.btnInstructions.Size = New System.Drawing.Size(249, 44)
        Me.btnInstructions.TabIndex = 61
        Me.btnInstructions.Text = "Instructions for use"
        Me.btnInstructions.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(44, 652)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(214, 48)
        Me.Label27.TabIndex = 63
        Me.Label27.Text = "Show net loss or gain in how many years?"
        '
        'txtYrsStaying
        '
        Me.txtYrsStaying.Location = New System.Drawing.Point(272, 658)
        Me.txtYrsStaying.Name = "txtYrsStaying"
        Me.txtYrsStaying.Size = New System.Drawing.Size(67, 26)
        Me.txtYrsStaying.TabIndex = 64
        Me.txtYrsStaying.Text = "5"
        '
        'lblInterimLossgain
        '
        Me.lblInterimLossgain.Location = New System.Drawing.Point(400, 688)
        Me.lblInterimLossgain.Name = "lblInterimLossgain"
        Me.lblInterimLossgain.Size = New System.Drawing.Size(214, 48)
        Me.lblInterimLossgain.TabIndex = 65
        Me.lblInterimLossgain.Text = "Your net loss or gain after 5 years will be (€)"
        '
        'txtInterimLossGain
        '
        Me.txtInterimLossGain.Location = New System.Drawing.Point(625, 698)
        Me.txtInterimLossGain.Name = "txtInterimLossGain"
        Me.txtInterimLossGain.ReadOnly = True
        Me.txtInterimLossGain.Size = New System.Drawing.Size(89, 26)
        Me.txtInterimLossGain.TabIndex = 66
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(778, 381)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.IsVisibleInLegend = False
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(386, 303)
        Me.Chart1.TabIndex = 67
        Me.Chart1.Text = "Chart1"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(43, 383)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(237, 33)
        Me.Label28.TabIndex = 68
        Me.Label28.Text = "Post-retrofit energy cost (€/kWh)"
        '
        'txtEnCostPost
        '
        Me.txtEnCostPost.Location = New System.Drawing.Point(277, 383)
        Me.txtEnCostPost.Name = "txtEnCostPost"
        Me.txtEnCostPost.Size = New System.Drawing.Size(65, 26)
        Me.txtEnCostPost.TabIndex = 69
        Me.txtEnCostPost.Text = "0.12"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(400, 91)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(192, 43)
        Me.Label29.TabIndex = 70
        Me.Label29.Text = "Energy cost saving per month (€/month)"
        '
        'txtEnCostSav
        '
        Me.txtEnCostSav.Location = New System.Drawing.Point(625, 103)
        Me.txtEnCostSav.Name = "txtEnCostSav"
        Me.txtEnCostSav.ReadOnly = True
        Me.txtEnCostSav.Size = New System.Drawing.Size(73, 26)
        Me.txtEnCostSav.TabIndex = 71
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1295, 757)
        Me.Controls.Add(Me.txtEnCostSav)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtEnCostPost)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.txtInterimLossGain)
        Me.Controls.Add(Me.lblInterimLossgain)
        Me.Controls.Add(Me.txtYrsStaying)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.btnInstructions)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtNPVLossGain)
        Me.Controls.Add(Me.txtNPVRentInc)
        Me.Controls.Add(Me.txtNPVTaxRedn)
        Me.Controls.Add(Me.txtNPVEnSav)
        Me.Controls.Add(Me.txtCO2Redn25Y)
        Me.Controls.Add(Me.txtPostRetCO2TaxPM)
        Me.Controls.Add(Me.txtPreRetCO2taxPM)
        Me.Controls.Add(Me.txtTntPostRetTaxPC)
        Me.Controls.Add(Me.txtTntPreRetTaxPC)
        Me.Controls.Add(Me.postRetCO2PY)
        Me.Controls.Add(Me.preRetCO2PY)
        Me.Controls.Add(Me.txtPostRetkgCO2)
        Me.Controls.Add(Me.txtPreRetkgCO2)
        Me.Controls.Add(Me.txtEnSav25Y)
        Me.Controls.Add(Me.txtEnSaved)
        Me.Controls.Add(Me.comboPostRet)
        Me.Controls.Add(Me.comboPreRet)
        Me.Controls.Add(Me.txtCO2TaxRate)
        Me.Controls.Add(Me.txtDiscRate)
        Me.Controls.Add(Me.txt3YrRentIncr)
        Me.Controls.Add(Me.txtPostRetRent)
        Me.Controls.Add(Me.txtPreRetRent)
        Me.Controls.Add(Me.txtEnCost)
        Me.Controls.Add(Me.txtFloorArea)
        Me.Controls.Add(Me.txtPostRetCons)
        Me.Controls.Add(Me.txtPreRetCons)
        Me.Controls.Add(Me.btnRecalcuate)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "TenantCBA"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents btnRecalcuate As Button
    Friend WithEvents txtPreRetCons As TextBox
    Friend WithEvents txtPostRetCons As TextBox
    Friend WithEvents txtFloorArea As TextBox
    Friend WithEvents txtEnCost As TextBox
    Friend WithEvents txtPreRetRent As TextBox
    Friend WithEvents txtPostRetRent As TextBox
    Friend WithEvents txt3YrRentIncr As TextBox
    Friend WithEvents txtDiscRate As TextBox
    Friend WithEvents txtCO2TaxRate As TextBox
    Friend WithEvents comboPreRet As ComboBox
    Friend WithEvents comboPostRet As ComboBox
    Friend WithEvents txtEnSaved As TextBox
    Friend WithEvents txtEnSav25Y As TextBox
    Friend WithEvents txtPreRetkgCO2 As TextBox
    Friend WithEvents txtPostRetkgCO2 As TextBox
    Friend WithEvents preRetCO2PY As TextBox
    Friend WithEvents postRetCO2PY As TextBox
    Friend WithEvents txtTntPreRetTaxPC As TextBox
    Friend WithEvents txtTntPostRetTaxPC As TextBox
    Friend WithEvents txtPreRetCO2taxPM As TextBox
    Friend WithEvents txtPostRetCO2TaxPM As TextBox
    Friend WithEvents txtCO2Redn25Y As TextBox
    Friend WithEvents txtNPVEnSav As TextBox
    Friend WithEvents txtNPVTaxRedn As TextBox
    Friend WithEvents txtNPVRentInc As TextBox
    Friend WithEvents txtNPVLossGain As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents btnInstructions As Button
    Friend WithEvents Label27 As Label
    Friend WithEvents txtYrsStaying As TextBox
    Friend WithEvents lblInterimLossgain As Label
    Friend WithEvents txtInterimLossGain As TextBox
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents Label28 As Label
    Friend WithEvents txtEnCostPost As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents txtEnCostSav As TextBox
End Class
