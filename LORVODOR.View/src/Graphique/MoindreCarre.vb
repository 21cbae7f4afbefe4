' Computes the coefficient of determination R² of a set of points from running sums of X, Y, their
' squares and X·Y, using Pearson's correlation formula.
Namespace Graphique
Public Class MoindreCarre
    Public Shared Function Calculer(ByVal points As IntegerDecimalDataPoint()) As Double
        Dim aXySum As Double
        Dim aX_ValueSum As Double
        Dim aY_ValueSum As Double
        Dim aX_Value2Sum As Double
        Dim aY_Value2Sum As Double
        Dim aR As Double

        aX_ValueSum = CDbl(Aggregate p In points Into Sum(p.X_value))
        aX_Value2Sum = CDbl(Aggregate p In points Into Sum(p.X_value ^ 2))
        aY_ValueSum = CDbl(Aggregate p In points Into Sum(p.Y_value))
        aY_Value2Sum = CDbl(Aggregate p In points Into Sum(p.Y_value ^ 2))
        aXySum = CDbl(Aggregate p In points Into Sum(p.X_value * p.Y_value))

        aR = (aXySum - ((aX_ValueSum * aY_ValueSum) / points.Length)) /
            (Math.Sqrt((aX_Value2Sum - ((aX_ValueSum * aX_ValueSum) / points.Length)) *
                        (aY_Value2Sum - ((aY_ValueSum * aY_ValueSum) / points.Length))))

        ' The result is squared and rounded to four decimals; for example, points (1,2), (2,4) and
        ' (3,6) give r = 1 and return 1.
        Return Math.Round(aR ^ 2, 4)
    End Function

End Class
End Namespace
