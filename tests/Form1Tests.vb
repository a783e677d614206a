''' <summary>
''' Drives Form1 as the program makes it: Show raises Load, the input boxes and combos are set as a
''' user types, and 'Re-calculate all' is clicked. Message boxes are closed from a timer.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Every test gets its form from here, so results checked without a click are the ones left by
    ''' opening, and each caller disposes the form with Using.
    ''' </summary>
    Private Shared Function Opened() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>Runs the action and returns the text of each message box it opened.</summary>
    Private Shared Function MessagesDuring(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' The message box is modal, so action() returns only once the box is closed; the box's own
        ' message loop is what lets this timer tick and close it. If the action opens no box, the
        ' list comes back empty.
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick,
                Sub()
                    ' ToList copies the open forms first, because Close removes a form from
                    ' Application.OpenForms while the loop is still walking it. Every open form
                    ' other than Form1 is taken to be a message box.
                    For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) Not TypeOf f Is Form1).ToList()
                        ' The text comes from the private msgbox_text field of the box's form
                        ' type, found by reflection, so a box type without that field fails here.
                        texts.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>Types each value into the control named before it, then clicks 'Re-calculate all'.</summary>
    Private Shared Function Recalculate(form As Form1, ParamArray namesAndValues() As String) As List(Of String)
        ' The arguments come as name/value pairs, so their count must be even; a lone name at the
        ' end throws IndexOutOfRangeException.
        For i As Integer = 0 To namesAndValues.Length - 1 Step 2
            ' Controls finds only the form's direct children by Name and gives Nothing for any
            ' other name; the combos take their fuel through Text like the boxes.
            form.Controls(namesAndValues(i)).Text = namesAndValues(i + 1)
        Next
        ' The click runs inside MessagesDuring, so a refusal or warning box it opens is caught and
        ' closed instead of blocking the test.
        Return MessagesDuring(AddressOf form.btnRecalcuate.PerformClick)
    End Function

    ''' <summary>
    ''' Every expected array in the tests follows this order, and texts are compared as strings, so
    ''' the form's number format (25.48, 2.4, no trailing zeros) is checked too.
    ''' </summary>
    Private Shared Function ResultBoxes(form As Form1) As String()
        Return {form.txtEnSaved, form.txtEnCostSav, form.txtEnSav25Y, form.txtPreRetkgCO2, form.txtPostRetkgCO2,
            form.preRetCO2PY, form.postRetCO2PY, form.txtTntPreRetTaxPC, form.txtTntPostRetTaxPC, form.txtPreRetCO2taxPM,
            form.txtPostRetCO2TaxPM, form.txtCO2Redn25Y, form.txtNPVEnSav, form.txtNPVTaxRedn, form.txtNPVRentInc,
            form.txtNPVLossGain}.Select(Function(t) t.Text).ToArray()
    End Function

    ''' <summary>
    ''' columns holds triples of label, Y value and colour, one per chart column; the count check
    ''' fails on a missing or extra column before any value is compared.
    ''' </summary>
    Private Shared Sub AssertChart(form As Form1, ParamArray columns() As Object)
        Dim points = form.Chart1.Series("Series1").Points
        Assert.Equal(columns.Length \ 3, points.Count)
        For i As Integer = 0 To points.Count - 1
            Assert.Equal(columns(3 * i), points(i).AxisLabel)
            Assert.Equal(CDbl(columns(3 * i + 1)), points(i).YValues(0))
            Assert.Equal(columns(3 * i + 2), points(i).Color)
        Next
    End Sub

    <Fact>
    Public Sub OpeningShowsTheResultsOfTheDefaultInputs()
        Using form = Opened()
            Assert.Equal({"70", "56", "140000", "25.48", "12.74", "2.04", "1.02", "70", "90", "3.57", "2.29", "25",
                "8710", "198", "33394", "24487"}, ResultBoxes(form))
            ' A negative total turns both the verdict label and the total box red, while the box
            ' shows the amount without its sign.
            Assert.Equal("You will make a loss of net present value (euros):", form.Label26.Text)
            Assert.Equal(Color.Red, form.Label26.ForeColor)
            Assert.Equal(Color.Red, form.txtNPVLossGain.ForeColor)
            ' Benefits is the energy NPV plus the tax NPV, 8710 + 198 = 8908, and Loss is 8908 −
            ' 33394 = −24486, one away from the 24487 in the box.
            AssertChart(form, "Costs", -33394, Color.HotPink, "Benefits", 8908, Color.Black, "Loss", -24486, Color.Red)
            Assert.Equal("After 5 years you will suffer a net loss, npv: (€)", form.lblInterimLossgain.Text)
            ' The rent difference of 140 €/month rises by 15% after 36 months.
            Assert.Equal("-4694.89", form.txtInterimLossGain.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RecalculateShowsTheResultsOfEditedInputs()
        Using form = Opened()
            Dim messages = Recalculate(form, "txtPreRetCons", "180", "txtPostRetCons", "60", "txtFloorArea", "100",
                "comboPreRet", "Oil", "comboPostRet", "Electricity", "txtEnCost", "0.10", "txtEnCostPost", "0.20",
                "txtPreRetRent", "700", "txtPostRetRent", "730", "txt3YrRentIncr", "10", "txtDiscRate", "4",
                "txtCO2TaxRate", "45", "txtYrsStaying", "10")
            ' No box means that no input was refused and that the rise of 30 € on 100 m² stayed
            ' below the warning limit.
            Assert.Empty(messages)
            ' A lower emission rate moves the tenant into a higher share band, so the tax reduction is negative.
            Assert.Equal({"120", "50", "300000", "44.1", "24", "4.41", "2.4", "30", "70", "4.96", "6.3", "50",
                "9491", "-254", "7776", "1461"}, ResultBoxes(form))
            Assert.Equal("You will make a gain of net present value (euros):", form.Label26.Text)
            Assert.Equal(Color.Blue, form.Label26.ForeColor)
            Assert.Equal(Color.Blue, form.txtNPVLossGain.ForeColor)
            ' Benefits again sums the energy and tax NPVs, 9491 − 254 = 9237, and Profit is 9237 −
            ' 7776 = 1461, the same as the total box.
            AssertChart(form, "Costs", -7776, Color.HotPink, "Benefits", 9237, Color.Black, "Profit", 1461, Color.Green)
            ' The interim horizon follows txtYrsStaying, which is set to 10 here, while the
            ' defaults give 5.
            Assert.Equal("After 10 years you will have made a net gain, npv: (€)", form.lblInterimLossgain.Text)
            Assert.Equal("1507.9", form.txtInterimLossGain.Text)

            ' A discount rate of 0 adds up the months undiscounted: 300 × 50 €, 300 × -1.34 € and the rising rent.
            Assert.Empty(Recalculate(form, "txtDiscRate", "0"))
            Assert.Equal({"15000", "-402", "13122", "1476"},
                {form.txtNPVEnSav.Text, form.txtNPVTaxRedn.Text, form.txtNPVRentInc.Text, form.txtNPVLossGain.Text})
            Assert.Equal("1785.39", form.txtInterimLossGain.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("txtPreRetCons", "abc")>
    <InlineData("txtPostRetCons", "")>
    <InlineData("txtFloorArea", "80m2")>
    <InlineData("txtEnCost", "x")>
    <InlineData("txtPreRetRent", "")>
    <InlineData("txtPostRetRent", "six hundred")>
    <InlineData("txt3YrRentIncr", "15%")>
    <InlineData("txtDiscRate", "")>
    <InlineData("txtCO2TaxRate", "€30")>
    Public Sub NonNumericInputIsRefusedAndTheResultsStay(box As String, text As String)
        Using form = Opened()
            Dim before = ResultBoxes(form)
            ' The list must hold exactly this one text, and the unchanged result boxes show that
            ' the click stops before it writes any result; empty text is refused as well.
            Assert.Equal({"Please put numbers only in the boxes."}, Recalculate(form, box, text))
            Assert.Equal(before, ResultBoxes(form))
        End Using
    End Sub

    <Theory>
    <InlineData("620", False)>
    <InlineData("640", False)>
    <InlineData("641", True)>
    Public Sub ARentRiseAboveTwoEurosPerSquareMetreBringsTheWarning(postRetRent As String, warns As Boolean)
        Using form = Opened()
            Dim messages = Recalculate(form, "txtPostRetRent", postRetRent)
            ' Rows 620 and 640 must open no box and row 641 exactly one. With the 140 € rise
            ' already reached at 620, the step from 640 to 641 carries the rise per m² just past
            ' two euros, and the message shows it as 2.01.
            Assert.Equal(warns, messages.Count = 1)
            Assert.All(messages, Sub(m) Assert.StartsWith("WARNING: The landlady/landlord has increased the annual rent by 2.01 euros per square meter per month", m))
        End Using
    End Sub

    <Fact>
    Public Sub InstructionsShowsHowToUseTheWindow()
        Using form = Opened()
            ' The help text must arrive in exactly one box.
            Dim messages = MessagesDuring(AddressOf form.btnInstructions.PerformClick)
            Assert.Single(messages)
            Assert.StartsWith("Put your own values in the text boxes in the left-hand column", messages(0))
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAHelpLabelShowsItsExplanation()
        Using form = Opened()
            ' OnClick is Protected and a Label has no PerformClick, so reflection calls it to
            ' raise the label's Click handlers as a user's click would.
            Dim onClick = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim messages = MessagesDuring(Sub() onClick.Invoke(form.Label1, {EventArgs.Empty}))
            Assert.Single(messages)
            Assert.StartsWith("Always use the actual consumption (Verbrauch)", messages(0))
        End Using
    End Sub

    ' The tenant's share of the tax by kg CO2/m²/y: electricity at 0.4 kg/kWh gives 12, 12.4, 52 and 52.4.
    <Theory>
    <InlineData("30", "100")>
    <InlineData("31", "90")>
    <InlineData("130", "20")>
    <InlineData("131", "10")>
    Public Sub TheTenantsTaxShareFollowsTheEmissionBands(consumption As String, share As String)
        Using form = Opened()
            ' Pre and post get the same fuel and consumption, so both share boxes must fall in the
            ' same band.
            Recalculate(form, "comboPreRet", "Electricity", "comboPostRet", "Electricity",
                "txtPreRetCons", consumption, "txtPostRetCons", consumption)
            Assert.Equal({share, share}, {form.txtTntPreRetTaxPC.Text, form.txtTntPostRetTaxPC.Text})
        End Using
    End Sub

    <Theory>
    <InlineData("Gas", "25.48", "12.74")>
    <InlineData("Oil", "34.3", "17.15")>
    <InlineData("Coal", "119", "59.5")>
    <InlineData("Wood pellets", "0", "0")>
    <InlineData("Electricity", "56", "28")>
    Public Sub EachFuelSetsItsEmissionRate(fuel As String, preRetRate As String, postRetRate As String)
        Using form = Opened()
            ' Only the fuels change and the default consumptions stay, so in each row the post
            ' rate is half the pre rate, as 12.74 is half of 25.48.
            Recalculate(form, "comboPreRet", fuel, "comboPostRet", fuel)
            Assert.Equal({preRetRate, postRetRate}, {form.txtPreRetkgCO2.Text, form.txtPostRetkgCO2.Text})
        End Using
    End Sub

    ' The gain is shown by RecalculateShowsTheResultsOfEditedInputs; a result of 0 has no third
    ' column, and 0 after N years counts as a gain.
    <Theory>
    <InlineData("70", "620", "You will make a loss of net present value (euros):", "Red", "After 5 years you will suffer a net loss, npv: (€)")>
    <InlineData("140", "480", "You will break even on net present value (euros):", "Black", "After 5 years you will have made a net gain, npv: (€)")>
    Public Sub TheVerdictFollowsTheSignOfTheNetPresentValue(postRetCons As String, postRetRent As String,
                                                           verdict As String, colour As String, interim As String)
        Using form = Opened()
            Recalculate(form, "txtPostRetCons", postRetCons, "txtPostRetRent", postRetRent)
            Assert.Equal(verdict, form.Label26.Text)
            ' FromName turns the row's colour name into the known Color, so it compares equal to
            ' Color.Red or Color.Black.
            Assert.Equal(Color.FromName(colour), form.Label26.ForeColor)
            Assert.Equal(Color.FromName(colour), form.txtNPVLossGain.ForeColor)
            If colour = "Red" Then
                ' The loss row leaves the chart the same as the default inputs give in
                ' OpeningShowsTheResultsOfTheDefaultInputs.
                AssertChart(form, "Costs", -33394, Color.HotPink, "Benefits", 8908, Color.Black, "Loss", -24486, Color.Red)
            Else
                ' At break-even every NPV is 0, so only the Costs and Benefits columns are drawn,
                ' both at 0.
                AssertChart(form, "Costs", 0, Color.HotPink, "Benefits", 0, Color.Black)
            End If
            Assert.Equal(interim, form.lblInterimLossgain.Text)
        End Using
    End Sub
End Class
