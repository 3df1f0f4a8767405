''' <summary>
''' Checks that ReadstatsGameStats and WritestatsGameStats take each Int32 from, and put it back to,
''' its own offset in its own byte order. The files are filled with seeded noise, so a read or write
''' at a wrong offset shows up, and each file's length decides which boxes lie past its end.
''' </summary>
Public Class StatsTests
    'A file of the given length, filled with fixed noise, with the given Int32 values at their offsets.
    Private Shared Function StatsFile(ByVal Length As Integer, ByVal BigEndian As Boolean, ByVal Values As Dictionary(Of Integer, Integer)) As String
        Dim Bytes(Length - 1) As Byte
        Dim Noise As New Random(Length)
        Noise.NextBytes(Bytes)
        For Each Value As KeyValuePair(Of Integer, Integer) In Values
            ' A key less than four bytes from the end of the file makes CopyTo throw.
            InOrder(Value.Value, BigEndian).CopyTo(Bytes, Value.Key)
        Next
        Dim FilePath As String = Path.GetTempFileName()
        File.WriteAllBytes(FilePath, Bytes)
        Return FilePath
    End Function

    Private Shared Function InOrder(ByVal Value As Integer, ByVal BigEndian As Boolean) As Byte()
        Dim Bytes As Byte() = BitConverter.GetBytes(Value)
        If BigEndian Then Array.Reverse(Bytes)
        Return Bytes
    End Function

    <Fact>
    Public Sub OpenPs2FileReadsLittleEndianValues()
        ' &H76700 reaches past &H766E4 plus four bytes, the last little-endian offset, so boxes 1
        ' to 4 read; the big-endian offsets also lie inside the file.
        Dim FilePath As String = StatsFile(&H76700, False, New Dictionary(Of Integer, Integer) From {
            {&H766D8, 1000}, {&H766DC, 1}, {&H766E0, 2}, {&H766E4, 3}, {&H6298, 7}, {&H6360, 123456}})
        Using Form As New Form1()
            Form.ReadstatsGameStats(FilePath)
            Assert.Equal(1000D, Form.NumericUpDown1.Value)
            Assert.Equal(7D, Form.NumericUpDown5.Value)
            Assert.Equal(123456D, Form.NumericUpDown38.Value)
            Assert.All({Form.NumericUpDown1, Form.NumericUpDown2, Form.NumericUpDown3, Form.NumericUpDown4, Form.NumericUpDown5, Form.NumericUpDown38}, Sub(Box) Assert.True(Box.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub OpenXbox360FileReadsBigEndianValuesAndDisablesBoxesPastTheEnd()
        ' &HD000 ends after &HCEAC plus four but before &H766D8, so boxes 1 to 4 hit
        ' EndOfStreamException and are disabled.
        Dim FilePath As String = StatsFile(&HD000, True, New Dictionary(Of Integer, Integer) From {{&HCDE4, 1000}, {&HCEAC, 2000}})
        Using Form As New Form1()
            Form.ReadstatsGameStats(FilePath)
            Assert.Equal(1000D, Form.NumericUpDown16.Value)
            Assert.Equal(2000D, Form.NumericUpDown50.Value)
            Assert.True(Form.NumericUpDown16.Enabled)
            Assert.All({Form.NumericUpDown1, Form.NumericUpDown2, Form.NumericUpDown3, Form.NumericUpDown4}, Sub(Box) Assert.False(Box.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesEditedValuesInTheirByteOrderAndNothingElse()
        ' Expected starts as the file's own bytes, and boxes that read noise write the same four
        ' bytes back.
        Dim FilePath As String = StatsFile(&H76700, False, New Dictionary(Of Integer, Integer) From {{&H6298, 7}, {&HCDE4, 0}})
        Dim Expected As Byte() = File.ReadAllBytes(FilePath)
        Using Form As New Form1()
            Form.ReadstatsGameStats(FilePath)
            Form.NumericUpDown5.Value = 4242
            Form.NumericUpDown16.Value = 1000
            Form.WritestatsGameStats(FilePath)
        End Using
        ' 4242 is &H1092, so little-endian order gives 92 10 00 00; 1000 is &H3E8, so big-endian
        ' order gives 00 00 03 E8.
        InOrder(4242, False).CopyTo(Expected, &H6298)
        InOrder(1000, True).CopyTo(Expected, &HCDE4)
        Assert.Equal(Expected, File.ReadAllBytes(FilePath))
    End Sub

    <Fact>
    Public Sub SaveSkipsBoxesPastTheEndOfTheFile()
        ' &H100 ends before the lowest offset, &H6284, so every box is disabled and nothing is
        ' written; a write at those offsets would lengthen the file.
        Dim FilePath As String = StatsFile(&H100, False, New Dictionary(Of Integer, Integer))
        Using Form As New Form1()
            Form.ReadstatsGameStats(FilePath)
            Form.WritestatsGameStats(FilePath)
        End Using
        Assert.Equal(&H100L, New FileInfo(FilePath).Length)
    End Sub
End Class
