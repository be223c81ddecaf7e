''' <summary>
''' Calls Load on new instances. One test checks that nine tags wrap at different periods, and the
''' other checks the colon-joined alarm string.
''' </summary>
Public Class MainClassTests
    <Fact>
    Public Sub EachTagCountsUpToItsTopAndWrapsToZero()
        Dim sim As New MainClass()
        ' With 21 calls, every period from 5 (Tag_1) to 21 (Tag_9) wraps at least once, and Tag_9
        ' wraps exactly on call 21.
        For calls = 1 To 21
            sim.Load()
            Dim values = {sim.Tag_1, sim.Tag_2, sim.Tag_3, sim.Tag_4, sim.Tag_5, sim.Tag_6, sim.Tag_7, sim.Tag_8, sim.Tag_9}
            For k = 1 To 9
                ' Tag_k tops out at 2k + 2, so it comes back to 0 every 2k + 3 calls.
                Assert.Equal(calls Mod (2 * k + 3), CInt(values(k - 1)))
            Next
        Next
    End Sub

    <Fact>
    Public Sub MapAlarmWarningJoinsTheAlarmTagsAndEndsInZero()
        ' Tag_2_Alr is 0 and Tag_9_Alr has two digits, so the expected string shows that both
        ' kinds of value are joined as they are, followed by a final 0.
        Dim sim As New MainClass() With {.Tag_1_Alr = 1, .Tag_2_Alr = 0, .Tag_3_Alr = 3, .Tag_4_Alr = 4, .Tag_5_Alr = 5,
                                         .Tag_6_Alr = 6, .Tag_7_Alr = 7, .Tag_8_Alr = 8, .Tag_9_Alr = 12}
        sim.Load()
        Assert.Equal("1:0:3:4:5:6:7:8:12:0", sim.MapAlarmWarning)
    End Sub
End Class
