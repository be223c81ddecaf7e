''' <summary>
''' Builds a dialog screen path from the country name held in WinTrScadaObject_2 and stores it in
''' ScreenName when Load is called.
''' </summary>
Public Class MainClass
    Public ScreenName As String
    Public WinTrScadaObject_1 As Object
    Public WinTrScadaObject_2 As Object
#Region " Methods "

    Public Sub Load()
        Dim Language As String
        ' Each listed country maps to a folder name with spaces turned into underscores, so "Saudi
        ' Arabia" gives "Saudi_Arabia".
        Select Case WinTrScadaObject_2
            Case "Turkey"
                Language = "Turkey"
            Case "United Kingdom"
                Language = "United_Kingdom"
            Case "Spain"
                Language = "Spain"
            Case "Italy"
                Language = "Italy"
            Case "Belarus"
                Language = "Belarus"
            Case "Ukraine"
                Language = "Ukraine"
            Case "Romania"
                Language = "Romania"
            Case "Greece"
                Language = "Greece"
            Case "Egypt"
                Language = "Egypt"
            Case "Saudi Arabia"
                Language = "Saudi_Arabia"
        End Select
        ' If no case matched, Language is still Nothing, which & treats as empty, so ScreenName
        ' becomes "\Dialog".
        ScreenName = Language & "\Dialog"
    End Sub

#End Region
End Class
