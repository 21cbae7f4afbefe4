Option Strict On
Option Explicit On
Partial Public Class EcartRemuneration
End Class
