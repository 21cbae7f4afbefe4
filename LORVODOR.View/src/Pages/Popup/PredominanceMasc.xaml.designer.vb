Option Strict On
Option Explicit On
Partial Public Class PredominanceMasc
End Class
