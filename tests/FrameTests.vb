' The frame rules that every board job rests on, through Form1's own Shared members.
<Collection("Tester")>
Public Class FrameTests

    ''' <summary>
    ''' Holds the tester passed in through the constructor; every call into Form1 in this class goes
    ''' through it.
    ''' </summary>
    Private ReadOnly T As Tester

    Public Sub New(tester As Tester)
        T = tester
    End Sub

    <Fact>
    Public Sub SumIsTheByteSumFromStartToEndModulo256()
        Dim frame() As Byte = {&H2, &H33, &H3, 0}
        ' Both ends are inclusive: indices 1 and 2 give &H33 + &H3 = &H36, while the &H2 at index
        ' 0 and the 0 at index 3 are left out.
        Assert.Equal(CByte(&H36), T.CallForm("sum_Make", frame, 1, 2))
        Dim data(300) As Byte
        For i = 0 To 300 : data(i) = 200 : Next
        ' Indices 2 to 5 are four bytes of 200, so 800 Mod 256 = 32: the sum wraps instead of
        ' overflowing a byte.
        Assert.Equal(CByte((200 * 4) Mod 256), T.CallForm("sum_Make", data, 2, 5))
    End Sub

    <Fact>
    Public Sub StatusReplyPassesOnlyWithAckStxEtxAndSum()
        ' rcvData is the command link's buffer: the slot is held so that no poll writes it meanwhile.
        T.Holding(Function()
                      Dim r As Byte() = Tester.Field("rcvData")
                      Array.Clear(r, 0, r.Length)
                      r(0) = &H6 : r(1) = &H2 : r(2) = &H33 : r(50) = 77 : r(207) = &H3
                      ' The sum covers index 2 through the ETX at 207 and is stored right after
                      ' it, at 208.
                      r(208) = T.CallForm("sum_Make", r, 2, 207)
                      Assert.True(T.CallForm("rcvRsp_Chk", "3"))
                      r(208) += 1
                      Assert.False(T.CallForm("rcvRsp_Chk", "3"))
                      r(208) -= 1 : r(207) = &H4
                      Assert.False(T.CallForm("rcvRsp_Chk", "3"))
                      r(207) = &H3 : r(0) = &H15
                      Assert.False(T.CallForm("rcvRsp_Chk", "3"))
                      ' With NAK the "1" check fails too. With ACK back it passes even though the
                      ' command byte is &H33, while "9" fails on the same bytes.
                      Assert.False(T.CallForm("rcvRsp_Chk", "1"))
                      r(0) = &H6
                      Assert.True(T.CallForm("rcvRsp_Chk", "1"))
                      Assert.False(T.CallForm("rcvRsp_Chk", "9"))
                      Return True
                  End Function)
    End Sub

    <Fact>
    Public Sub FourBytesAreReadLowestFirst()
        Assert.Equal(&H12345678UI, T.CallForm("Byte4_to_Int", CByte(&H78), CByte(&H56), CByte(&H34), CByte(&H12)))
        ' The result is unsigned, so &HFF in the top byte gives a value above Int32's range rather
        ' than a negative one.
        Assert.Equal(&HFF000001UI, T.CallForm("Byte4_to_Int", CByte(1), CByte(0), CByte(0), CByte(&HFF)))
    End Sub

    <Fact>
    Public Sub CountersStopAt999999999()
        Assert.Equal(6, T.CallForm("IncrementCounter", 5))
        Assert.Equal(999999999, T.CallForm("IncrementCounter", 999999999))
        Assert.Equal(30, T.CallForm("AddCounter", 10, 20))
        ' 999999999 + 999999999 = 1999999998 is held at the cap instead of going past it.
        Assert.Equal(999999999, T.CallForm("AddCounter", 999999999, 999999999))
    End Sub

End Class
