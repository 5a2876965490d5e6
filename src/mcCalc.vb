''' <summary>
''' Works out the sums and differences that check in and check out build, such as "5+12" or "12-5".
''' </summary>
Public Class mcCalc
    Public Function evaluate(ByVal expression As String) As Double
        Return CDbl(New DataTable().Compute(expression, ""))
    End Function
End Class
