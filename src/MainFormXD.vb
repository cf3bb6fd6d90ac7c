''' <summary>
''' The language switch that the forms read: English unless the user's UI culture is Spanish.
''' </summary>
Public Class MainFormXD

    Public Shared IsEnglish As Boolean = Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName <> "es"

End Class
