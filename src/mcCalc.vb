''' <summary>
''' Works out the sums and differences that check in and check out build, such as "5+12" or "12-5".
''' An empty box leaves an empty operand, such as "5+" or "12-": it counts as 0.
''' </summary>
Public Class mcCalc
    Public Function evaluate(ByVal expression As String) As Double
        expression = expression.Trim()
        If expression.EndsWith("+") OrElse expression.EndsWith("-") Then expression &= "0"
        Return CDbl(New DataTable().Compute(expression, ""))
    End Function
End Class
