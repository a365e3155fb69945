''' <summary>
''' Evaluates space-separated reverse Polish expressions typed into txt_input and shows the result
''' or an error in txt_Message. The Enter key and btn_Calc both reject blank text, then call
''' CalculatedRPN. CalculatedRPN reads the input box directly and returns a display string instead
''' of throwing. Focusing the box clears it.
''' </summary>
Public Class RPNCalc

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub on_input_Focus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_input.Enter
        txt_input.Clear()
    End Sub

    Private Sub on_Enter_Press(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles txt_input.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            If txt_input.Text.Length = 0 Then
                txt_Message.Text = "Error invalid input: Cannot be blank"
            ElseIf Not txt_input.Text.Equals("Enter valid RPN string") Then
                txt_Message.Text = CalculatedRPN()
            End If
        End If
    End Sub

    Private Sub btn_Calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Calc.Click
        ' This path does not check for the prompt text, so that text goes on to conversion and its
        ' error message is shown.
        If txt_input.Text.Length = 0 Then
            txt_Message.Text = "Error invalid input: Cannot be blank"
            Return
        End If
        txt_Message.Text = CalculatedRPN()

    End Sub

    Private Function CalculatedRPN() As String
        Dim tokens() As String
        Dim trimmedInput As String
        Dim result As Decimal = 0
        Dim postFixStack As New Stack
        Dim foundOperator As Boolean = False
        trimmedInput = txt_input.Text.Trim(" "c)
        ' RemoveEmptyEntries makes runs of spaces act as one separator. Only spaces separate
        ' tokens.
        tokens = trimmedInput.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

        Try
            For Each token As String In tokens
                ' Operands are pushed, and each operator pops the right operand first. For "3 4 -
                ' 2 /", 3 - 4 gives -1, then -1 / 2 gives -0.5.
                Select Case token
                    Case "+"
                        result = postFixStack.Pop + postFixStack.Pop
                        postFixStack.Push(result)
                        foundOperator = True
                    Case "-"
                        Dim rhs As Decimal = postFixStack.Pop
                        Dim lhs As Decimal = postFixStack.Pop
                        result = lhs - rhs
                        postFixStack.Push(result)
                        foundOperator = True
                    Case "*"
                        result = postFixStack.Pop * postFixStack.Pop
                        postFixStack.Push(result)
                        foundOperator = True
                    Case "/"
                        Dim rhs As Decimal = postFixStack.Pop
                        Dim lhs As Decimal = postFixStack.Pop
                        result = lhs / rhs
                        postFixStack.Push(result)
                        foundOperator = True
                    Case Else
                        postFixStack.Push(Convert.ToDecimal(token))
                End Select
            Next

        Catch ex As System.Exception
            'Catch the case where there are too many operators
            If ex.Message.Equals("Stack empty.") Then
                Return "Invalid number of operators and/or operands"
            Else
                Return ex.Message
            End If
        End Try

        ' Values left on the stack after the last operator mean too many operands.
        If foundOperator AndAlso postFixStack.Count > 1 Then
            Return "Invalid number of operators and/or operands"
        End If

        If foundOperator Then
            Return result.ToString()
        Else
            ' Input with only numbers, such as "5", never sets foundOperator.
            Return "Please enter valid input."
        End If

    End Function

    <STAThread()>
    Public Shared Sub Main()
        Application.Run(RPNCalc)
    End Sub

End Class
