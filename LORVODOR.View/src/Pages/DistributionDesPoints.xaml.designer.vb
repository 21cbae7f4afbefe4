Partial Public Class DistributionDesPoints
End Class
