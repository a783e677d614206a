''' <summary>
''' Works out, for a tenant, what an energy-efficiency retrofit costs and saves. It covers energy
''' use and CO2 before and after, the share of a monthly CO2 tax, and the discounted values over 300
''' months of the energy saving, the tax reduction and the rent increase. Form1_Load runs the
''' calculation once on the form's starting values, and btnRecalcuate_Click repeats it after
''' checking the inputs. Both use NPVFactor and RentIncrNPV for discounting and write into text
''' boxes and a chart. The chart reads the result boxes back, so those boxes must be filled first.
''' </summary>
Public Class Form1
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim EnSaved As Long
        ' Val takes the leading number of the text and gives 0 when there is none. Assigning that
        ' Double to a Long rounds to the nearest whole number, ties to even, so 150.5 becomes 150
        ' and 151.5 becomes 152.
        Dim preRetCons As Long = Val(txtPreRetCons.Text)
        Dim postRetCons As Long = Val(txtPostRetCons.Text)
        ' Consumption is treated as a per-square-metre figure, since the steps below multiply it
        ' by the floor area. A negative result means consumption rises after the retrofit.
        EnSaved = preRetCons - postRetCons
        txtEnSaved.Text = EnSaved
        Dim Ens25Y As Long
        Dim FlrArea As Double = Val(txtFloorArea.Text)
        ' Floor area times the consumption difference times 25 years, e.g. 70 × 50 × 25 = 87,500.
        ' The Long assignment rounds any fraction away.
        Ens25Y = FlrArea * EnSaved * 25
        txtEnSav25Y.Text = Ens25Y
        Dim preRetCO2PM As Double
        Dim postRetCO2PM As Double
        Dim preRetCO2Intens As Double
        ' Each of the five fuel strings maps to a fixed CO2 intensity per unit of consumption.
        ' Combo text that matches none of them leaves the intensity at 0, which gives no CO2 and
        ' no tax, the same as wood pellets.
        If comboPreRet.Text = "Gas" Then
            preRetCO2Intens = 0.182
        ElseIf comboPreRet.Text = "Oil" Then
            preRetCO2Intens = 0.245
        ElseIf comboPreRet.Text = "Coal" Then
            preRetCO2Intens = 0.8
        ElseIf comboPreRet.Text = "Wood pellets" Then
            preRetCO2Intens = 0
        ElseIf comboPreRet.Text = "Electricity" Then
            preRetCO2Intens = 0.4
        End If
        Dim postRetCO2Intens As Double
        If comboPostRet.Text = "Gas" Then
            postRetCO2Intens = 0.182
        ElseIf comboPostRet.Text = "Oil" Then
            postRetCO2Intens = 0.245
        ElseIf comboPostRet.Text = "Coal" Then
            postRetCO2Intens = 0.8
        ElseIf comboPostRet.Text = "Wood pellets" Then
            postRetCO2Intens = 0
        ElseIf comboPostRet.Text = "Electricity" Then
            postRetCO2Intens = 0.4
        End If
        ' Intensity times consumption, without the floor area; this per-square-metre figure alone
        ' picks the tax band below. Example: gas at 150 gives 0.182 × 150 = 27.3.
        preRetCO2PM = preRetCO2Intens * preRetCons
        txtPreRetkgCO2.Text = Math.Round(preRetCO2PM, 2)
        Dim preRetCO2PY As Double
        ' The same emissions over the whole floor area, divided by 1000. Gas at 150 on 70 m² gives
        ' 0.182 × 70 × 150 / 1000 = 1.911.
        preRetCO2PY = preRetCO2Intens * FlrArea * preRetCons / 1000
        Me.preRetCO2PY.Text = Math.Round(preRetCO2PY, 2)
        postRetCO2PM = postRetCO2Intens * postRetCons
        txtPostRetkgCO2.Text = Math.Round(postRetCO2PM, 2)
        Dim postRetCO2PY As Double
        postRetCO2PY = postRetCO2Intens * FlrArea * postRetCons / 1000
        Me.postRetCO2PY.Text = Math.Round(postRetCO2PY, 2)
        Dim preRetCO2Tax As Double
        Dim preRetTaxPC As Double

        ' Bands on the per-square-metre emissions: 100 at 12 or less, ten points less for each
        ' further step of 5, and 10 above 52. The first limit not exceeded wins, so 27.3 passes 27
        ' and lands in the ≤ 32 band, giving 60.
        If preRetCO2PM <= 12 Then
            preRetTaxPC = 100
        ElseIf preRetCO2PM <= 17 Then
            preRetTaxPC = 90
        ElseIf preRetCO2PM <= 22 Then
            preRetTaxPC = 80
        ElseIf preRetCO2PM <= 27 Then
            preRetTaxPC = 70
        ElseIf preRetCO2PM <= 32 Then
            preRetTaxPC = 60
        ElseIf preRetCO2PM <= 37 Then
            preRetTaxPC = 50
        ElseIf preRetCO2PM <= 42 Then
            preRetTaxPC = 40
        ElseIf preRetCO2PM <= 47 Then
            preRetTaxPC = 30
        ElseIf preRetCO2PM <= 52 Then
            preRetTaxPC = 20
        Else
            preRetTaxPC = 10
        End If
        txtTntPreRetTaxPC.Text = preRetTaxPC
        ' CLng throws an InvalidCastException when the text is not a number, which stops the load
        ' handler here with the later boxes unfilled. It also rounds a fractional rate to a whole
        ' number.
        Dim CO2taxRate As Long = CLng(txtCO2TaxRate.Text)
        ' Yearly emissions times the rate, divided by 12 for a monthly amount and scaled by the
        ' band percentage: 1.911 × 30 / 12 × 60 / 100 ≈ 2.87.
        preRetCO2Tax = preRetCO2PY * CO2taxRate / 12 * preRetTaxPC / 100
        txtPreRetCO2taxPM.Text = Math.Round(preRetCO2Tax, 2)

        'Repeat calculation for post-retrofit energy consumption
        Dim postRetCO2Tax As Double
        Dim postRetTaxPC As Double

        If postRetCO2PM <= 12 Then
            postRetTaxPC = 100
        ElseIf postRetCO2PM <= 17 Then
            postRetTaxPC = 90
        ElseIf postRetCO2PM <= 22 Then
            postRetTaxPC = 80
        ElseIf postRetCO2PM <= 27 Then
            postRetTaxPC = 70
        ElseIf postRetCO2PM <= 32 Then
            postRetTaxPC = 60
        ElseIf postRetCO2PM <= 37 Then
            postRetTaxPC = 50
        ElseIf postRetCO2PM <= 42 Then
            postRetTaxPC = 40
        ElseIf postRetCO2PM <= 47 Then
            postRetTaxPC = 30
        ElseIf postRetCO2PM <= 52 Then
            postRetTaxPC = 20
        Else
            postRetTaxPC = 10
        End If
        txtTntPostRetTaxPC.Text = postRetTaxPC
        postRetCO2Tax = postRetCO2PY * CO2taxRate / 12 * postRetTaxPC / 100
        txtPostRetCO2TaxPM.Text = Math.Round(postRetCO2Tax, 2)

        Dim CO2Redn25Y As Long
        ' Yearly emissions difference times 25, rounded by the Long. A switch to a fuel with
        ' higher intensity makes it negative.
        CO2Redn25Y = (preRetCO2PY - postRetCO2PY) * 25
        txtCO2Redn25Y.Text = CO2Redn25Y

        'Calculate net present value
        Dim EnCost As Double
        Dim EnCostPost As Double

        EnCost = Val(txtEnCost.Text)
        EnCostPost = Val(txtEnCostPost.Text)
        Dim postEnCost As Double
        Dim preEnCost As Double
        Dim EnCostSav As Double
        ' Consumption times price times area, divided by 12 to give a monthly cost. Each side uses
        ' its own price, so a change of fuel can raise the cost even when consumption falls.
        preEnCost = preRetCons * EnCost * FlrArea / 12
        postEnCost = postRetCons * EnCostPost * FlrArea / 12
        EnCostSav = preEnCost - postEnCost
        txtEnCostSav.Text = Math.Round(EnCostSav, 2)
        Dim EnCostSavPM As Long
        ' The saving is rounded to whole euros here, e.g. 56.4 becomes 56. This rounded figure,
        ' not the two-decimal one shown above, feeds every discounted sum of the energy saving.
        EnCostSavPM = EnCostSav
        Dim Disc As Double
        Disc = Val(txtDiscRate.Text)
        Dim Rate As Double
        ' A discount rate of 0 makes Rate exactly 1, the case NPVFactor handles separately.
        Rate = 1 - (Disc / 1200)
        Dim NPVEnCostSav As Long
        ' Sum of a geometric series: a monthly amount for 300 months (25 years), with the first
        ' month undiscounted and each later month multiplied by Rate once more. At a 6% discount
        ' rate the factor (1 - 0.995^300) / 0.005 is about 155.54, so a saving of 56 €/month is
        ' worth about 8,710 €.
        NPVEnCostSav = EnCostSavPM * NPVFactor(Rate, 300)
        txtNPVEnSav.Text = NPVEnCostSav
        Dim taxRedn As Double
        taxRedn = preRetCO2Tax - postRetCO2Tax
        Dim NPVTaxRedn As Long
        ' Unlike the energy saving, the monthly tax difference is not rounded before discounting;
        ' only the Long result is rounded.
        NPVTaxRedn = taxRedn * NPVFactor(Rate, 300)
        txtNPVTaxRedn.Text = NPVTaxRedn

        'Rent increase
        Dim threeYrRentIncr As Double
        Dim rentIncr As Double
        Dim rentIncrPC As Double
        Dim rentIncrPM As Double
        Dim NPVRentInc As Double
        ' This percentage raises the rent increase once per completed 36-month block inside
        ' RentIncrNPV. An entry of 15 multiplies it by 1.15 from month 36 and by 1.3225 from month
        ' 72.
        threeYrRentIncr = Val(txt3YrRentIncr.Text)
        rentIncr = Val(txtPostRetRent.Text) - Val(txtPreRetRent.Text)
        rentIncrPC = rentIncr / Val(txtPreRetRent.Text)
        ' Dividing by the pre-retrofit rent above and multiplying by it again below cancels out,
        ' so 480 → 620 gives the monthly rent difference of 140 €. RentIncrNPV raises it by the
        ' 3-yearly increase every 36 months. A pre-retrofit rent of 0 leaves the monthly figure NaN.
        rentIncrPM = rentIncrPC * Val(txtPreRetRent.Text)
        NPVRentInc = RentIncrNPV(rentIncrPM, threeYrRentIncr, Rate, 300)
        ' Int rounds down toward minus infinity, so 33,395.8 shows as 33,395. The chart below
        ' reads back this floored value, while NPVtotal uses the unfloored one.
        txtNPVRentInc.Text = Int(NPVRentInc)
        Dim NPVtotal As Long
        ' The total is positive for a gain. With the default inputs it is about 8,710 + 198 -
        ' 33,395 ≈ -24,487, which is shown as a red loss of 24,487.
        NPVtotal = NPVEnCostSav + NPVTaxRedn - NPVRentInc
        ' Only the colour and the label show the sign: a loss is negated before display, so the
        ' box holds its size. The three branches together cover every Long value.
        If NPVtotal > 0 Then
            Label26.ForeColor = Color.Blue
            txtNPVLossGain.ForeColor = Color.Blue
            txtNPVLossGain.Text = NPVtotal
            Label26.Text = "You will make a gain of net present value (euros):"
        ElseIf NPVtotal < 0 Then
            Label26.ForeColor = Color.Red
            txtNPVLossGain.ForeColor = Color.Red
            NPVtotal = NPVtotal * -1
            txtNPVLossGain.Text = NPVtotal
            Label26.Text = "You will make a loss of net present value (euros):"
        ElseIf NPVtotal = 0 Then
            Label26.ForeColor = Color.Black
            txtNPVLossGain.ForeColor = Color.Black
            txtNPVLossGain.Text = NPVtotal
            Label26.Text = "You will break even on net present value (euros):"
        End If

        Dim NPVRentIncr As Long
        ' Results are read back from the text boxes, so the chart uses the rounded or floored
        ' figures that were displayed. Val gives 0 for an empty box.
        NPVRentIncr = Val(txtNPVRentInc.Text)
        Dim NPVEnCostSavMM As Long
        NPVEnCostSavMM = Val(txtNPVEnSav.Text)
        Dim NPVtaxRednMM As Long
        NPVtaxRednMM = Val(txtNPVTaxRedn.Text)
        Dim Benefits As Long
        Benefits = NPVEnCostSavMM + NPVtaxRednMM
        ' Clearing first makes the next two points indexes 0 and 1, so the colour lines can reach
        ' them by position. Points(2) exists only when a Profit or Loss point is added, which is
        ' why the zero case adds nothing and colours nothing.
        Chart1.Series("Series1").Points.Clear()
        Dim Costs As Long
        ' Costs are plotted as a negative value, opposite in sign to Benefits.
        Costs = -1 * NPVRentIncr
        Chart1.Series("Series1").Points.AddXY("Costs", Costs)
        Chart1.Series("Series1").Points.AddXY("Benefits", Benefits)
        Chart1.Series("Series1").Points(0).Color = Color.HotPink
        Chart1.Series("Series1").Points(1).Color = Color.Black
        Dim ProfitLoss As Long
        ' Benefits minus costs from the displayed values. It can differ from NPVtotal by a euro or
        ' so because of the earlier rounding and flooring.
        ProfitLoss = Benefits - NPVRentIncr
        If ProfitLoss > 0 Then
            Chart1.Series("Series1").Points.AddXY("Profit", ProfitLoss)
            Chart1.Series("Series1").Points(2).Color = Color.Green
        ElseIf ProfitLoss < 0 Then
            Chart1.Series("Series1").Points.AddXY("Loss", ProfitLoss)
            Chart1.Series("Series1").Points(2).Color = Color.Red
        Else

        End If
        Dim YearsStaying As Integer
        ' Years become months as 300 × years / 25, i.e. 12 per year, so 5 years gives 60 months; /
        ' keeps this a Double. A value of 0 gives 0 months: NPVFactor then returns 0, the rent
        ' loop does not run, and the interim result is 0.
        YearsStaying = Val(txtYrsStaying.Text)
        Dim benefitsSoFar As Double

        Dim EnSavNPV As Double
        Dim taxRednNPV As Double
        Dim totalEnTaxSavNPVnow As Double
        Dim rentPayNPV As Double
        ' These use the same formulas as the 25-year values with a shorter horizon. Staying 25
        ' years therefore gives the 25-year figures before their rounding to Long.
        EnSavNPV = EnCostSavPM * NPVFactor(Rate, 300 * YearsStaying / 25)
        taxRednNPV = taxRedn * NPVFactor(Rate, 300 * YearsStaying / 25)
        totalEnTaxSavNPVnow = EnSavNPV + taxRednNPV
        rentPayNPV = RentIncrNPV(rentIncrPM, threeYrRentIncr, Rate, 300 * YearsStaying / 25)
        benefitsSoFar = totalEnTaxSavNPVnow - rentPayNPV
        txtInterimLossGain.Text = Math.Round(benefitsSoFar, 2)

        ' Zero counts as a gain here, unlike the three-way test on NPVtotal above.
        If benefitsSoFar < 0 Then
            lblInterimLossgain.Text = "After " & YearsStaying & " years you will suffer a net loss, npv: (€)"
        Else
            lblInterimLossgain.Text = "After " & YearsStaying & " years you will have made a net gain, npv: (€)"
        End If

        Dim rentIncreasePM As Single
        Dim rentIncrPerSqM As Single
        rentIncreasePM = Val(txtPostRetRent.Text) - Val(txtPreRetRent.Text)
        ' The monthly rent difference per square metre: 140 € over 70 m² gives 2.00, which is not
        ' above 2 and raises no warning. A floor area of 0 with a positive difference gives
        ' infinity, which always triggers the message.
        rentIncrPerSqM = rentIncreasePM / FlrArea
        If rentIncrPerSqM > 2 Then
            MsgBox("WARNING: The landlady/landlord has increased the annual rent by " & Math.Round(rentIncrPerSqM, 2) & " euros per square meter per month, which is higher than the legally permissible maxmum of 2.00 euros/m2/month. You should also check whether the annual rent increase is within the legal limit of 8% of the energy efficiency improvement costs.")
        End If
    End Sub

    ''' <summary>
    ''' Repeats the steps of Form1_Load on the current inputs, after checking nine boxes with
    ''' IsNumeric, so a change to a formula has to be made in both handlers. txtEnCostPost and
    ''' txtYrsStaying go straight to Val, which gives 0 for text without a leading number.
    ''' </summary>
    Private Sub btnRecalcuate_Click(sender As Object, e As EventArgs) Handles btnRecalcuate.Click
        Dim EnSaved As Long
        Dim preRetCons As Long
        Dim postRetCons As Long
        Dim Ens25Y As Long
        Dim FlrArea As Double
        Dim preRetCO2Intens As Double
        Dim postRetCO2Intens As Double
        Dim preRetCO2PM As Double
        Dim preRetCO2PY As Double
        Dim postRetCO2PM As Double
        Dim postRetCO2PY As Double
        Dim preRetCO2Tax As Double
        Dim preRetTaxPC As Double
        Dim CO2taxRate As Long
        Dim postRetCO2Tax As Double
        Dim postRetTaxPC As Double
        Dim CO2Redn25Y As Long
        Dim EnCost As Double
        Dim EnCostPost As Double
        Dim postEnCost As Double
        Dim preEnCost As Double
        Dim EnCostSav As Double
        Dim EnCostSavPM As Long
        Dim Disc As Double
        Dim Rate As Double
        Dim NPVEnCostSav As Long
        Dim taxRedn As Double
        Dim NPVTaxRedn As Long
        Dim threeYrRentIncr As Double
        Dim rentIncr As Double
        Dim rentIncrPC As Double
        Dim rentIncrPM As Double
        Dim NPVRentInc As Double
        Dim NPVtotal As Long
        Dim NPVRentIncr As Long
        Dim NPVEnCostSavMM As Long
        Dim NPVtaxRednMM As Long
        Dim Benefits As Long
        Dim Costs As Long
        Dim ProfitLoss As Long
        Dim YearsStaying As Integer
        Dim benefitsSoFar As Double
        Dim EnSavNPV As Double
        Dim taxRednNPV As Double
        Dim totalEnTaxSavNPVnow As Double
        Dim rentPayNPV As Double
        Dim rentIncreasePM As Single
        Dim rentIncrPerSqM As Single

        ' Each check shows the same message and leaves before any box is written, so a rejected
        ' click keeps the previous results on screen.
        If Not IsNumeric(txtPreRetCons.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If

        If Not IsNumeric(txtPostRetCons.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If

        If Not IsNumeric(txtFloorArea.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If

        If Not IsNumeric(txtEnCost.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If

        If Not IsNumeric(txtPreRetRent.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If

        If Not IsNumeric(txtPostRetRent.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If

        If Not IsNumeric(txt3YrRentIncr.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If

        If Not IsNumeric(txtDiscRate.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If

        If Not IsNumeric(txtCO2TaxRate.Text) Then
            MsgBox("Please put numbers only in the boxes.")
            Exit Sub
        End If
        preRetCons = Val(txtPreRetCons.Text)
        postRetCons = Val(txtPostRetCons.Text)
        EnSaved = preRetCons - postRetCons
        txtEnSaved.Text = EnSaved
        FlrArea = Val(txtFloorArea.Text)
        EnCost = Val(txtEnCost.Text)
        EnCostPost = Val(txtEnCostPost.Text)
        ' Energy cost is worked out here before the CO2 figures, the reverse of Form1_Load. The
        ' two blocks share no results, so the order does not change any value.
        preEnCost = preRetCons * EnCost * FlrArea / 12
        postEnCost = postRetCons * EnCostPost * FlrArea / 12
        EnCostSav = preEnCost - postEnCost
        txtEnCostSav.Text = Math.Round(EnCostSav, 2)
        Ens25Y = FlrArea * EnSaved * 25
        txtEnSav25Y.Text = Ens25Y
        If comboPreRet.Text = "Gas" Then
            preRetCO2Intens = 0.182
        ElseIf comboPreRet.Text = "Oil" Then
            preRetCO2Intens = 0.245
        ElseIf comboPreRet.Text = "Coal" Then
            preRetCO2Intens = 0.85
        ElseIf comboPreRet.Text = "Wood pellets" Then
            preRetCO2Intens = 0
        ElseIf comboPreRet.Text = "Electricity" Then
            preRetCO2Intens = 0.4
        End If

        If comboPostRet.Text = "Gas" Then
            postRetCO2Intens = 0.182
        ElseIf comboPostRet.Text = "Oil" Then
            postRetCO2Intens = 0.245
        ElseIf comboPostRet.Text = "Coal" Then
            postRetCO2Intens = 0.85
        ElseIf comboPostRet.Text = "Wood pellets" Then
            postRetCO2Intens = 0
        ElseIf comboPostRet.Text = "Electricity" Then
            postRetCO2Intens = 0.4
        End If

        preRetCO2PM = preRetCO2Intens * preRetCons
        txtPreRetkgCO2.Text = Math.Round(preRetCO2PM, 2)
        preRetCO2PY = preRetCO2Intens * FlrArea * preRetCons / 1000
        Me.preRetCO2PY.Text = Math.Round(preRetCO2PY, 2)

        postRetCO2PM = postRetCO2Intens * postRetCons
        txtPostRetkgCO2.Text = Math.Round(postRetCO2PM, 2)
        postRetCO2PY = postRetCO2Intens * FlrArea * postRetCons / 1000
        Me.postRetCO2PY.Text = Math.Round(postRetCO2PY, 2)

        If preRetCO2PM <= 12 Then
            preRetTaxPC = 100
        ElseIf preRetCO2PM <= 17 Then
            preRetTaxPC = 90
        ElseIf preRetCO2PM <= 22 Then
            preRetTaxPC = 80
        ElseIf preRetCO2PM <= 27 Then
            preRetTaxPC = 70
        ElseIf preRetCO2PM <= 32 Then
            preRetTaxPC = 60
        ElseIf preRetCO2PM <= 37 Then
            preRetTaxPC = 50
        ElseIf preRetCO2PM <= 42 Then
            preRetTaxPC = 40
        ElseIf preRetCO2PM <= 47 Then
            preRetTaxPC = 30
        ElseIf preRetCO2PM <= 52 Then
            preRetTaxPC = 20
        Else
            preRetTaxPC = 10
        End If
        txtTntPreRetTaxPC.Text = preRetTaxPC
        ' Val followed by rounding into a Long, so a fractional tax rate counts as a whole number.
        ' Non-numeric text has already been rejected above.
        CO2taxRate = Val(txtCO2TaxRate.Text)
        preRetCO2Tax = preRetCO2PY * CO2taxRate / 12 * preRetTaxPC / 100
        txtPreRetCO2taxPM.Text = Math.Round(preRetCO2Tax, 2)

        'Repeat calculation for post-retrofit energy consumption
        If postRetCO2PM <= 12 Then
            postRetTaxPC = 100
        ElseIf postRetCO2PM <= 17 Then
            postRetTaxPC = 90
        ElseIf postRetCO2PM <= 22 Then
            postRetTaxPC = 80
        ElseIf postRetCO2PM <= 27 Then
            postRetTaxPC = 70
        ElseIf postRetCO2PM <= 32 Then
            postRetTaxPC = 60
        ElseIf postRetCO2PM <= 37 Then
            postRetTaxPC = 50
        ElseIf postRetCO2PM <= 42 Then
            postRetTaxPC = 40
        ElseIf postRetCO2PM <= 47 Then
            postRetTaxPC = 30
        ElseIf postRetCO2PM <= 52 Then
            postRetTaxPC = 20
        Else
            postRetTaxPC = 10
        End If
        txtTntPostRetTaxPC.Text = postRetTaxPC
        postRetCO2Tax = postRetCO2PY * CO2taxRate / 12 * postRetTaxPC / 100
        txtPostRetCO2TaxPM.Text = Math.Round(postRetCO2Tax, 2)

        CO2Redn25Y = (preRetCO2PY - postRetCO2PY) * 25
        txtCO2Redn25Y.Text = CO2Redn25Y

        'Calculate net present value
        EnCostSavPM = EnCostSav
        Disc = Val(txtDiscRate.Text)
        Rate = 1 - (Disc / 1200)
        NPVEnCostSav = EnCostSavPM * NPVFactor(Rate, 300)
        txtNPVEnSav.Text = NPVEnCostSav

        taxRedn = preRetCO2Tax - postRetCO2Tax
        NPVTaxRedn = taxRedn * NPVFactor(Rate, 300)
        txtNPVTaxRedn.Text = NPVTaxRedn

        'Rent increase
        threeYrRentIncr = Val(txt3YrRentIncr.Text)
        rentIncr = Val(txtPostRetRent.Text) - Val(txtPreRetRent.Text)
        rentIncrPC = rentIncr / Val(txtPreRetRent.Text)
        rentIncrPM = rentIncrPC * Val(txtPreRetRent.Text)
        NPVRentInc = RentIncrNPV(rentIncrPM, threeYrRentIncr, Rate, 300)
        txtNPVRentInc.Text = Int(NPVRentInc)
        ' Long plus Long minus Double gives a Double, which the Long assignment rounds.
        NPVtotal = NPVEnCostSav + NPVTaxRedn - NPVRentInc
        If NPVtotal > 0 Then
            Label26.ForeColor = Color.Blue
            txtNPVLossGain.ForeColor = Color.Blue
            txtNPVLossGain.Text = NPVtotal
            Label26.Text = "You will make a gain of net present value (euros):"
        ElseIf NPVtotal < 0 Then
            Label26.ForeColor = Color.Red
            txtNPVLossGain.ForeColor = Color.Red
            NPVtotal = NPVtotal * -1
            txtNPVLossGain.Text = NPVtotal
            Label26.Text = "You will make a loss of net present value (euros):"
        ElseIf NPVtotal = 0 Then
            Label26.ForeColor = Color.Black
            txtNPVLossGain.ForeColor = Color.Black
            txtNPVLossGain.Text = NPVtotal
            Label26.Text = "You will break even on net present value (euros):"
        End If

        ' Rebuilds the chart from the displayed results in the same way as Form1_Load, so the
        ' point indexes follow the same rule.
        NPVRentIncr = Val(txtNPVRentInc.Text)
        NPVEnCostSavMM = Val(txtNPVEnSav.Text)
        NPVtaxRednMM = Val(txtNPVTaxRedn.Text)
        Benefits = NPVEnCostSavMM + NPVtaxRednMM
        Chart1.Series("Series1").Points.Clear()
        Costs = -1 * NPVRentIncr
        Chart1.Series("Series1").Points.AddXY("Costs", Costs)
        Chart1.Series("Series1").Points.AddXY("Benefits", Benefits)
        Chart1.Series("Series1").Points(0).Color = Color.HotPink
        Chart1.Series("Series1").Points(1).Color = Color.Black
        ProfitLoss = Benefits - NPVRentIncr
        If ProfitLoss > 0 Then
            Chart1.Series("Series1").Points.AddXY("Profit", ProfitLoss)
            Chart1.Series("Series1").Points(2).Color = Color.Green

        ElseIf ProfitLoss < 0 Then
            Chart1.Series("Series1").Points.AddXY("Loss", ProfitLoss)
            Chart1.Series("Series1").Points(2).Color = Color.Red

        Else

        End If

        ' Val's result is rounded into an Integer, so 2.5 years counts as 2. The months value that
        ' follows is 12 per year, and 0 years yields an interim result of 0.
        YearsStaying = Val(txtYrsStaying.Text)

        EnSavNPV = EnCostSavPM * NPVFactor(Rate, 300 * YearsStaying / 25)
        taxRednNPV = taxRedn * NPVFactor(Rate, 300 * YearsStaying / 25)
        totalEnTaxSavNPVnow = EnSavNPV + taxRednNPV
        rentPayNPV = RentIncrNPV(rentIncrPM, threeYrRentIncr, Rate, 300 * YearsStaying / 25)
        benefitsSoFar = totalEnTaxSavNPVnow - rentPayNPV
        txtInterimLossGain.Text = Math.Round(benefitsSoFar, 2)

        If benefitsSoFar < 0 Then
            lblInterimLossgain.Text = "After " & YearsStaying & " years you will suffer a net loss, npv: (€)"
        Else
            lblInterimLossgain.Text = "After " & YearsStaying & " years you will have made a net gain, npv: (€)"
        End If

        rentIncreasePM = Val(txtPostRetRent.Text) - Val(txtPreRetRent.Text)
        rentIncrPerSqM = rentIncreasePM / FlrArea
        If rentIncrPerSqM > 2 Then
            MsgBox("WARNING: The landlady/landlord has increased the annual rent by " & Math.Round(rentIncrPerSqM, 2) & " euros per square meter per month, which is higher than the legally permissible maxmum of 2.00 euros/m2/month. You should also check whether the annual rent increase is within the legal limit of 8% of the energy efficiency improvement costs.")
        End If
    End Sub

    ''' <summary>
    ''' Sum of Rate to the power 0 to months - 1: (1 - Rate ^ months) / (1 - Rate), or simply months
    ''' when a discount rate of 0 makes Rate 1.
    ''' </summary>
    Private Function NPVFactor(Rate As Double, months As Double) As Double
        ' Testing Rate = 1 avoids dividing 0 by 0 at a discount rate of 0. Example: 6% gives Rate
        ' 0.995, and 60 months gives (1 − 0.995^60) / 0.005 ≈ (1 − 0.7403) / 0.005 ≈ 51.95. A
        ' fractional months value is accepted, since ^ takes a Double exponent.
        Return If(Rate = 1, months, (1 - Rate ^ months) / (1 - Rate))
    End Function

    ''' <summary>
    ''' Present value of the monthly rent increase over the given number of months. The increase
    ''' rises by the 3-yearly percentage after every 36 months, and each month is discounted by Rate
    ''' once more than the one before, the first month not at all.
    ''' </summary>
    Private Function RentIncrNPV(rentIncrPM As Double, threeYrRentIncr As Double, Rate As Double, months As Double) As Double
        ' Starting from 0 means that when the loop runs no times the function returns 0.
        RentIncrNPV = 0
        ' The To bound is converted to the Integer type of the loop variable, so a fractional
        ' months value is rounded. month \ 36 counts completed 36-month blocks: months 0–35 use
        ' exponent 0 and 36–71 exponent 1. With 140 € and 15%, months from 36 add 161 € each times
        ' Rate^month.
        For month As Integer = 0 To months - 1
            RentIncrNPV += rentIncrPM * (1 + threeYrRentIncr / 100) ^ (month \ 36) * Rate ^ month
        Next
    End Function

    ''' <summary>
    ''' Adds the Costs, Benefits and Profit or Loss points from the displayed result boxes, like the
    ''' end of the two calculation handlers, but sets no point colours. It has no Handles clause, so
    ''' it runs only when attached to an event by other means.
    ''' </summary>
    Private Sub btnChart_Click(sender As Object, e As EventArgs)
        Dim NPVRentIncr As Long
        NPVRentIncr = Val(txtNPVRentInc.Text)
        Dim NPVEnCostSavMM As Long
        NPVEnCostSavMM = Val(txtNPVEnSav.Text)
        Dim NPVtaxRednMM As Long
        NPVtaxRednMM = Val(txtNPVTaxRedn.Text)
        Dim Benefits As Long
        Benefits = NPVEnCostSavMM + NPVtaxRednMM
        Chart1.Series("Series1").Points.Clear()
        Dim Costs As Long
        Costs = -1 * NPVRentIncr
        Chart1.Series("Series1").Points.AddXY("Costs", Costs)
        Chart1.Series("Series1").Points.AddXY("Benefits", Benefits)

        Dim ProfitLoss As Long
        ProfitLoss = Benefits - NPVRentIncr
        If ProfitLoss > 0 Then
            Chart1.Series("Series1").Points.AddXY("Profit", ProfitLoss)
        ElseIf ProfitLoss < 0 Then
            Chart1.Series("Series1").Points.AddXY("Loss", ProfitLoss)
        Else

        End If
    End Sub

    ''' <summary>
    ''' Explains the pre-retrofit band percentage. The bands give 100 at the lowest emissions per
    ''' square metre and fewer points as emissions rise.
    ''' </summary>
    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click
        MsgBox("The result for this item may seem counter-intuitive. If the pre-retrofit energy source has a lower rate of CO2 emissions, the tenant has been paying a higher percentage of the CO2 tax and the property owner has been paying a lower percentage.")
    End Sub

    ''' <summary>
    ''' For example, a change from electricity to gas at 150 moves the per-square-metre emissions
    ''' from 60 to 27.3 and the band percentage from 10 to 60.
    ''' </summary>
    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click
        MsgBox("The result for this item may seem counter-intuitive. If the energy source changes to one with a lower rate of CO2 emissions, the percentage of the CO2 tax paid by the tenant increases and the percentage paid by the landlord decreases.")
    End Sub

    ''' <summary>
    ''' Like the other Label click handlers, this only shows a message box and changes no input or
    ''' result.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        MsgBox("Always use the actual consumption (Verbrauch) rather than the theoretical consumption (Bedarf). If you know the Bedarf but not the Verbrauch, a useful rule-of-thumb is that the pre-retrofit Verbrauch is about 40% lower than the Bedarf.")
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        MsgBox("Often there are rebound effects after an energy-efficiency upgrade, so the actual consumption may be higher than the theoretical consumption. It's worth trying different values here to see how the cost-benefits change if there are rebound effects. ")
    End Sub

    Private Sub btnInstructions_Click(sender As Object, e As EventArgs) Handles btnInstructions.Click
        MsgBox("Put your own values in the text boxes in the left-hand column, then click the 'Re-calculate all' button and see the results in the right-hand boxes and the summary results and graph on the far right. Click over the text in the labels to see the explanations of what these mean.")
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        MsgBox("This is the area of the dwelling that is heated, excluding external stairways and unheated attics, basement, etc.")
    End Sub

    ''' <summary>
    ''' Label4 and Label5 show identical text. The rule it describes is the band table, where lower
    ''' emissions give a higher percentage.
    ''' </summary>
    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        MsgBox("The energy source makes a difference to the amount of CO2 emissions and also to the way the CO2 tax is apportioned between tenants and landlords/landladies. The lower the CO2 intensity of the energy source, the higher the percentage of the CO2 tax paid by the tenant.")
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        MsgBox("The energy source makes a difference to the amount of CO2 emissions and also to the way the CO2 tax is apportioned between tenants and landlords/landladies. The lower the CO2 intensity of the energy source, the higher the percentage of the CO2 tax paid by the tenant.")
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        MsgBox("Enter the energy cost (euro/kWh) you are paying prior to the retrofit and would expect to pay in future years if there were no retrofit. Because energy prices are/were so unstable at the time this tool was made, the tool does not include a facility for an estimate of the annual percentage increase in the energy price. You may need to try your own estimates (or guesses) of the average energy price over the next 25 years and see how these affect the results.")
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        MsgBox("This is the rent that the landlord/landlady actually receives from the tenant (the 'Kaltmiete'). It does not include utility costs, snow sweeping costs, etc.")
    End Sub

    ''' <summary>
    ''' The 8% rule here appears only in message text. The calculation uses the post-retrofit rent
    ''' exactly as entered.
    ''' </summary>
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        MsgBox("The landady/landlord is allowed to increase the annual rent by up to 8% of the costs of the energy efficiency improvement measures, not counting subsidies or 'anyway' costs. Note that this is the rent that the landlord/landlady actually receives from the tenant (the 'Kaltmiete'). It does not include utility costs, snow sweeping costs, etc.")
    End Sub

    ''' <summary>
    ''' RentIncrNPV applies whatever percentage is entered in txt3YrRentIncr, compounded once per
    ''' completed 36-month block.
    ''' </summary>
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        MsgBox("The landlady/landlord is allowed to increase the rent by up to 15% once every 3 years, though there are exceptions to this. This means that the increase in rent due to the energy effiency upgrade will be further increased by this percentage, once every 3 years. The calculation of costs and benefits takes this into account.")
    End Sub

    ''' <summary>
    ''' The calculation handlers turn the annual rate described here into a monthly factor, 1 − rate
    ''' / 1200, e.g. 8% becomes about 0.99333.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        MsgBox("Your discount rate is the percentage reduction in the value, to you today, of money you will pay, save or receive in one year's time. This depends on the inflation rate, interest rate, and your own personal circumstances. The average German household seem to have a discount rate of about 8%, but this can be a subjective estimate. If in doubt, enter the current inflation rate.")
    End Sub

    ''' <summary>
    ''' The rate described here is rounded to a whole number before use, so 30.4 counts as 30.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        MsgBox("You have to pay tax on the CO2 that is emitted by your heating system. During the energy crisis the tax rate has been reduced to 30 euros per tonne of CO2, but it is likely to go higher in the near future. The higher the tax, the more you pay, but also the more you save if your dwelling has higher energy efficiency. Also, the tax is structured so that the tenant's share is higher and the landlord's/landladies' share is lower if the energy efficiency is higher, i.e. fewer kWh/m2a/y.")
    End Sub

    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        MsgBox("The 'net present value' of money that will be received or paid in the future is calculated by taking into account the reduction in value, from today's point of view, due to the discount rate, of money that will be paid, saved or received in future years.")
    End Sub

    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click
        MsgBox("The 'net present value' of money that will be received or paid in the future is calculated by taking into account the reduction in value, from today's point of view, due to the discount rate, of money that will be paid, saved or received in future years.")
    End Sub

    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click
        MsgBox("The 'net present value' of money that will be received or paid in the future is calculated by taking into account the reduction in value, from today's point of view, due to the discount rate, of money that will be paid, saved or received in future years.")
    End Sub

    ''' <summary>
    ''' Label26 also carries the gain, loss or break-even caption and colour set by the calculation
    ''' handlers. Clicking it still shows this fixed explanation.
    ''' </summary>
    Private Sub Label26_Click(sender As Object, e As EventArgs) Handles Label26.Click
        MsgBox("The 'net present value' of money that will be received or paid in the future is calculated by taking into account the reduction in value, from today's point of view, due to the discount rate, of money that will be paid, saved or received in future years.")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The years entered under this label set the horizon of the interim result, at 12 months per
    ''' year.
    ''' </summary>
    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
        MsgBox("The expected lifetime of the renovation measures is 25 years, and the results on the far right refer to this period. However, if you expect to stay in the dwelling a limited number of years, it is interesting to see how much you will have lost or gained, due to the energy savings and rent increase during this period.")
    End Sub

    Private Sub txtNPVEnSav_TextChanged(sender As Object, e As EventArgs) Handles txtNPVEnSav.TextChanged

    End Sub

    ''' <summary>
    ''' The price described here applies only to the post-retrofit consumption when the monthly
    ''' energy-cost saving is worked out.
    ''' </summary>
    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click
        MsgBox("Enter the price you expect to pay for energy (euros/kWh) after the retrofit. This will depend on the new energy source - for example, electricity is much more expensive per kWh than gas. Because energy prices are unstable, you might need to make an educated guess as to what this will be, on average, over the next 25 years")
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub
End Class
