Imports LORVODOR.Data.Entites

Namespace Enums
''' <summary>
''' Mode d'estimation des écarts (exercice initial)
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class MethodeEstimationEcart

	''' <summary>
	''' Members are numbered implicitly 0, 1 and 2. The converters below go through explicit cases,
	''' so they do not depend on EnumMethodeEstimationEcart using the same numbers.
	''' </summary>
	Public Enum MethodeEstimationEcartEnum
		''' <summary>
		''' Méthode non définie
		''' </summary>
		''' <remarks></remarks>
		NonDefini

		''' <summary>
		''' Méthode globale
		''' </summary>
		Globale

		''' <summary>
		''' Méthode individuelle = Étalonage
		''' </summary>
		Individuelle
	End Enum


	''' <summary>
	''' Retourne l'énumérateur représentant la méthode par rapport à un entier
	''' </summary>
	''' <param name="value">Valeur à convertir</param>
	''' <returns>Méthode d'estimation des écarts</returns>
	''' <remarks></remarks>
	Public Shared Function ToMethodeEstimationEcart(ByVal value As Integer) As MethodeEstimationEcartEnum
		' All three stored values, including nonDefini, convert. Any other integer throws.
		Select Case value
			Case EnumMethodeEstimationEcart.nonDefini

				Return MethodeEstimationEcartEnum.NonDefini
			Case EnumMethodeEstimationEcart.Globale

				Return MethodeEstimationEcartEnum.Globale
			Case EnumMethodeEstimationEcart.Individuelle

				Return MethodeEstimationEcartEnum.Individuelle
			Case Else
				Throw New ArgumentException
		End Select
	End Function

	''' <summary>
	''' Retourne la valeur entière représentant la méthode par rapport à l'énumérateur
	''' </summary>
	''' <param name="value">Valeur à convertir</param>
	''' <returns>Valeur entière</returns>
	Public Shared Function ToInteger(ByVal value As MethodeEstimationEcartEnum) As Integer
		Select Case value
			' VB names are case-insensitive, so nonDefini here is the NonDefini member.
			Case MethodeEstimationEcartEnum.nonDefini

				Return EnumMethodeEstimationEcart.nonDefini
			Case MethodeEstimationEcartEnum.Globale

				Return EnumMethodeEstimationEcart.Globale
			Case MethodeEstimationEcartEnum.Individuelle

				Return EnumMethodeEstimationEcart.Individuelle
			' Reached only by an integer cast into the enum that matches no member.
			Case Else
				Throw New ArgumentException
		End Select
	End Function

End Class
End Namespace
