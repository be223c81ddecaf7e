Public Class MainClass
    Public Tag_1, Tag_2, Tag_3 As UInt16
    Public Tag_4, Tag_5, Tag_6 As UInt16
    Public Tag_7, Tag_8, Tag_9 As UInt16
    Public Tag_1_Alr, Tag_2_Alr, Tag_3_Alr As UInt16
    Public Tag_4_Alr, Tag_5_Alr, Tag_6_Alr As UInt16
    Public Tag_7_Alr, Tag_8_Alr, Tag_9_Alr As UInt16

    Public MapAlarmWarning As String

    Public Sub Load()
        If Tag_1 < 4 Then
            Tag_1 = Tag_1 + 1
        Else
            Tag_1 = 0
        End If
        If Tag_2 < 6 Then
            Tag_2 = Tag_2 + 1
        Else
            Tag_2 = 0
        End If
        If Tag_3 < 8 Then
            Tag_3 = Tag_3 + 1
        Else
            Tag_3 = 0
        End If
        If Tag_4 < 10 Then
            Tag_4 = Tag_4 + 1
        Else
            Tag_4 = 0
        End If
        If Tag_5 < 12 Then
            Tag_5 = Tag_5 + 1
        Else
            Tag_5 = 0
        End If
        If Tag_6 < 14 Then
            Tag_6 = Tag_6 + 1
        Else
            Tag_6 = 0
        End If
        If Tag_7 < 16 Then
            Tag_7 = Tag_7 + 1
        Else
            Tag_7 = 0
        End If
        If Tag_8 < 18 Then
            Tag_8 = Tag_8 + 1
        Else
            Tag_8 = 0
        End If
        If Tag_9 < 20 Then
            Tag_9 = Tag_9 + 1
        Else
            Tag_9 = 0
        End If

        MapAlarmWarning = Tag_1_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & Tag_2_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & Tag_3_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & Tag_4_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & Tag_5_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & Tag_6_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & Tag_7_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & Tag_8_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & Tag_9_Alr & ":"
        MapAlarmWarning = MapAlarmWarning & 0

    End Sub

End Class
