Option Strict On
Option Explicit On
Partial Public Class PonderationDistributionMethodeEvaluation
End Class
