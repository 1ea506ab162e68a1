Public Class CRC16
    Public Shared Function GetCRC16(ByVal inputByte() As Byte, ByRef Hicrc As Byte, ByRef Locrc As Byte) As Boolean
        Dim sbit As Byte
        Dim i As Integer
        Dim j As Integer
        Dim bytebuf() As Byte
        bytebuf = inputByte
        ' BUFFER UNTUK CRC
        Dim crcbuf() As Byte = bytebuf
        'PENAMBAHAN BUFFER KARENA CRC LEBIH BESAR DARI 8 BYTE
        ReDim Preserve bytebuf(8)
        Try
            ' PANGGIL FUNGSI CRC DARI SINI PARAMETER ADALAH NILAI CRC 2 BYTE
            Hicrc = &HFFS 'crc high init
            Locrc = &HFFS 'crc low init
            ' The buffer always has nine entries, so bytes 0 to 8 are processed; shorter
            ' input counts as zeros.
            For i = 0 To bytebuf.Length - 1
                Hicrc = Hicrc Xor bytebuf(i)
                For j = 1 To 8
                    sbit = Hicrc And 1
                    Hicrc = Hicrc \ 2
                    ' Locrc's low bit shifts into Hicrc's top bit, so both act as one 16-bit
                    ' register.
                    If (Locrc And 1) <> 0 Then Hicrc = (Hicrc Or &H80S)
                    Locrc = Locrc \ 2
                    If sbit <> 0 Then Locrc = Locrc Xor &HA0S : Hicrc = Hicrc Xor &H1S
                Next j
            Next i
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
End Class
