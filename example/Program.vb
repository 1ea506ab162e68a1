''' <summary>
''' Decodes the joined arguments as one hex string and prints the CRC success flag with both bytes.
''' </summary>
Module Program
    Sub Main(args As String())
        Dim hi, lo As Byte
        Dim done = CRC16.GetCRC16(Convert.FromHexString(String.Join("", args)), hi, lo)
        Console.WriteLine($"{done} Hicrc={hi:X2} Locrc={lo:X2}")
    End Sub
End Module
