Option Strict On
Option Explicit On
Partial Public Class OutilCalcul
End Class
