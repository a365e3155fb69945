''' <summary>
''' Tests drive the RPNCalc form through its own controls rather than calling its logic directly.
''' Calculate puts an expression in the input box, clicks the calculate button and reads back the
''' message box, which holds either the result or an error text. Events with no public trigger are
''' fired through Raise. The Main test starts the real entry point on its own thread, waits for the
''' window to appear, then closes it.
''' </summary>
Public Class RPNCalcTests

    ' Raises a control's event as Windows Forms does, through its protected On... method.
    Private Shared Sub Raise(control As Control, method As String, e As EventArgs)
        ' GetMethod with NonPublic and Instance finds the protected handler declared on Control,
        ' so invoking it runs the form's handlers without real keyboard or mouse input.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Private Shared Function Calculate(input As String) As String
        Using form As New RPNCalc()
            ' PerformClick does nothing unless the button can be selected, and that needs a shown
            ' form.
            form.Show()
            form.txt_input.Text = input
            form.btn_Calc.PerformClick()
            Return form.txt_Message.Text
        End Using
    End Function

    <Fact>
    Public Sub Main_ShowsTheCalculatorWindow()
        ' Windows Forms needs an STA thread.
        Dim ui As New Thread(AddressOf RPNCalc.Main)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Dim shown As RPNCalc = Nothing
        ' Polls at most 100 times, 100 ms apart, so it waits about ten seconds.
        For i = 1 To 100
            shown = Application.OpenForms.OfType(Of RPNCalc)().FirstOrDefault()
            If shown IsNot Nothing AndAlso shown.Visible Then Exit For
            Thread.Sleep(100)
        Next
        Assert.True(shown.Visible)
        Assert.Equal("RPN Calculator", shown.lbl_Title.Text)
        ' Close must run on the form's own thread.
        shown.Invoke(New MethodInvoker(AddressOf shown.Close))
        Assert.True(ui.Join(10000))
    End Sub

    ''' <summary>
    ''' The double space in "2  3 +" still gives 5, so repeated separators are tolerated.
    ''' </summary>
    <Theory>
    <InlineData("3 4 + 2 *", "14")>
    <InlineData("5 3 -", "2")>
    <InlineData("6 3 /", "2")>
    <InlineData("2  3 +", "5")>
    Public Sub CalculateButton_ShowsTheResult(input As String, expected As String)
        Assert.Equal(expected, Calculate(input))
    End Sub

    <Fact>
    Public Sub EnterInTheInput_CalculatesButNotOnThePrompt()
        Using form As New RPNCalc()
            Dim enter As New PreviewKeyDownEventArgs(Keys.Enter)
            Raise(form.txt_input, "OnPreviewKeyDown", enter)
            ' Enter while the prompt is showing leaves the message empty.
            Assert.Equal("", form.txt_Message.Text)
            form.txt_input.Text = "1 2 +"
            Raise(form.txt_input, "OnPreviewKeyDown", enter)
            Assert.Equal("3", form.txt_Message.Text)
            form.txt_input.Text = ""
            Raise(form.txt_input, "OnPreviewKeyDown", enter)
            Assert.Equal("Error invalid input: Cannot be blank", form.txt_Message.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClickIntoTheInput_ClearsItOnlyAsItGetsFocus()
        Using form As New RPNCalc()
            form.Show()
            ' The first focus empties the box, but a later click keeps the typed text.
            form.txt_input.Select()
            Assert.Equal("", form.txt_input.Text)
            form.txt_input.Text = "1 2 +"
            Raise(form.txt_input, "OnClick", EventArgs.Empty)
            Assert.Equal("1 2 +", form.txt_input.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The divide-by-zero and bad-number cases match the standard .NET exception messages.
    ''' </summary>
    <Theory>
    <InlineData("", "Error invalid input: Cannot be blank")>
    <InlineData("1 +", "Invalid number of operators and/or operands")>
    <InlineData("1 2 3 +", "Invalid number of operators and/or operands")>
    <InlineData("1 0 /", "Attempted to divide by zero.")>
    <InlineData("5", "Please enter valid input.")>
    <InlineData("x 1 +", "Input string was not in a correct format.")>
    Public Sub CalculateButton_ShowsTheErrorMessages(input As String, expected As String)
        Assert.Equal(expected, Calculate(input))
    End Sub

End Class
