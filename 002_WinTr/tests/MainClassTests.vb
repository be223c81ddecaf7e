''' <summary>
''' Each case sets WinTrScadaObject_2, calls Load once and compares ScreenName: "Saudi Arabia" gives
''' Saudi_Arabia\Dialog, while "France" gives a bare \Dialog.
''' </summary>
Public Class MainClassTests
    <Theory>
    <InlineData("Spain", "Spain\Dialog")>
    <InlineData("Saudi Arabia", "Saudi_Arabia\Dialog")>
    <InlineData("France", "\Dialog")>
    Public Sub ScreenNameOpensTheDialogOfTheCountrysLanguage(country As String, screen As String)
        Dim script As New MainClass() With {.WinTrScadaObject_2 = country}
        script.Load()
        Assert.Equal(screen, script.ScreenName)
    End Sub
End Class
