''' <summary>
''' Tests CRC16.GetCRC16 through a helper that asserts it succeeds and returns (hi, lo): ASCII
''' "123456789" gives 37 and 4B, frames shorter than nine bytes match their zero-padded form, and
''' bytes past the ninth are ignored.
''' </summary>
Public Class CRC16Tests
    Private Shared Function Crc(frame As Byte()) As (Byte, Byte)
        Dim hi, lo As Byte
        Assert.True(CRC16.GetCRC16(frame, hi, lo))
        Return (hi, lo)
    End Function

    <Fact>
    Public Sub CheckInputGivesCheckValue()
        Assert.Equal((CByte(&H37), CByte(&H4B)), Crc(Text.Encoding.ASCII.GetBytes("123456789")))
    End Sub

    <Fact>
    Public Sub ShortFrameIsPaddedWithZerosAndItsByteZeroIsRead()
        Assert.Equal(Crc({&H41, 0, 0, 0, 0, 0, 0, 0, 0}), Crc({&H41}))
        ' An empty frame must differ from {&H41}, so the value of byte zero does change the
        ' result.
        Assert.NotEqual(Crc({}), Crc({&H41}))
    End Sub

    <Fact>
    Public Sub BytesPastTheNinthAreNotRead()
        Assert.Equal(Crc({1, 2, 3, 4, 5, 6, 7, 8, 9}), Crc({1, 2, 3, 4, 5, 6, 7, 8, 9, 10}))
    End Sub
End Class
