''' <summary>
''' Uses Load() as the clock for a new MainClass. The first test runs 43 calls and checks tags at
''' calls 1, 13 and 21, then checks that they wrap back. The second checks that a step of 43 leaves
''' every public field unchanged.
''' </summary>
Public Class MainClassTests
    ''' <summary>
    ''' Gathers the twelve Boolean outputs so that one DoesNotContain check covers them all at once.
    ''' </summary>
    Private Shared Function WashOutputs(wash As MainClass) As Boolean()
        Return {wash.Tag_11, wash.Tag_12, wash.Tag_13, wash.Tag_14, wash.Tag_15, wash.Tag_16, wash.Tag_17, wash.Tag_18,
                wash.Tag_20, wash.Tag_21, wash.Tag_22, wash.Tag_23}
    End Function

    <Fact>
    Public Sub OneCycleOf43CallsRunsTheWashAndStartsOver()
        Dim wash As New MainClass()
        For calls = 1 To 43
            wash.Load()
            Select Case calls
                Case 1
                    Assert.Equal({485US, 715US, 479US}, {wash.Tag_27, wash.Tag_28, wash.Tag_32})
                Case 13
                    Assert.Equal({445US, 675US}, {wash.Tag_27, wash.Tag_28})
                    Assert.DoesNotContain(False, WashOutputs(wash))
                Case 21
                    Assert.Equal(499US, wash.Tag_32)
            End Select
        Next
        ' After the 43rd call, Tag_10 is back to 0 and Tag_27 and Tag_28 again hold their call-1
        ' values, so the cycle restarts.
        Assert.Equal({0US, 485US, 715US}, {wash.Tag_10, wash.Tag_27, wash.Tag_28})
        Assert.DoesNotContain(True, WashOutputs(wash))
        ' One more call must repeat call 1's Tag_32 of 479, not carry on from 499.
        wash.Load()
        Assert.Equal(479US, wash.Tag_32)
    End Sub

    <Fact>
    Public Sub AStepAbove42LeavesEveryTagAsItWas()
        Dim wash As New MainClass() With {.Tag_10 = 43, .Tag_15 = True, .Tag_27 = 7, .Tag_32 = 9}
        ' Snapshots every public field by reflection, so a change to any field fails the
        ' comparison, not only the four set above.
        Dim before = GetType(MainClass).GetFields().Select(Function(f) f.GetValue(wash)).ToList()
        wash.Load()
        Assert.Equal(before, GetType(MainClass).GetFields().Select(Function(f) f.GetValue(wash)))
    End Sub
End Class
