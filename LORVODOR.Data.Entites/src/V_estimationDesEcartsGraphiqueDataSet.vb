Partial Class V_estimationDesEcartsGraphiqueDataSet
	Partial Public Class V_estimationDesEcartsGraphiqueDataTable
	End Class

	Partial Public Class V_estimationDesEcartsGraphiqueRow

	End Class

End Class
