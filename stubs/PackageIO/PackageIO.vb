'Small working replacement for the outside PackageIO library (not served by NuGet):
'only the members that src/Form1.GameStats.vb calls, reading and writing Int32 values in a chosen byte order.

Public Enum Endian
    Little
    Big
End Enum

'What Reader and Writer share: the open file, its byte order and the position in it.
Public MustInherit Class EndianFile
    Protected ReadOnly Stream As FileStream
    Private ReadOnly Order As Endian

    Protected Sub New(ByVal FilePath As String, ByVal Order As Endian, ByVal Access As FileAccess, ByVal Share As FileShare)
        Stream = New FileStream(FilePath, FileMode.Open, Access, Share)
        Me.Order = Order
    End Sub

    Public Property Position As Long
        Get
            Return Stream.Position
        End Get
        Set(ByVal value As Long)
            Stream.Position = value
        End Set
    End Property

    'Turns four bytes between this machine's order and the file's.
    Protected Function InFileOrder(ByVal Bytes As Byte()) As Byte()
        If BitConverter.IsLittleEndian <> (Order = Endian.Little) Then Array.Reverse(Bytes)
        Return Bytes
    End Function

    Public Sub Close(ByVal CloseFile As Boolean, ByVal Dispose As Boolean)
        Stream.Close()
    End Sub
End Class

Public Class Reader
    Inherits EndianFile

    Public Sub New(ByVal FilePath As String, ByVal Order As Endian, ByVal Position As Long, ByVal Access As FileAccess, ByVal Share As FileShare)
        MyBase.New(FilePath, Order, Access, Share)
        Me.Position = Position
    End Sub

    'Throws at the end of the file, so a value past the end is never read as 0.
    Public Function ReadInt32() As Integer
        Dim Bytes(3) As Byte
        If Stream.Read(Bytes, 0, 4) < 4 Then Throw New EndOfStreamException()
        Return BitConverter.ToInt32(InFileOrder(Bytes), 0)
    End Function
End Class

Public Class Writer
    Inherits EndianFile

    Public Sub New(ByVal FilePath As String, ByVal Order As Endian)
        MyBase.New(FilePath, Order, FileAccess.Write, FileShare.ReadWrite)
    End Sub

    Public Sub WriteInt32(ByVal Value As Integer)
        Stream.Write(InFileOrder(BitConverter.GetBytes(Value)), 0, 4)
    End Sub
End Class
