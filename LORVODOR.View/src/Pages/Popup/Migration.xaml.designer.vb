Option Strict On
Option Explicit On
Partial Public Class Migration
End Class
