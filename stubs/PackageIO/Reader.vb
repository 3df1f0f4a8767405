'Small working replacement for the outside PackageIO library (not served by NuGet):
'only the members that src/Form1.2.vb calls, reading Int32 values in a chosen byte order.
Imports System.IO

Public Enum Endian
    Little
    Big
End Enum

Public Class Reader
    Private ReadOnly Stream As FileStream
    Private ReadOnly Order As Endian

    Public Sub New(ByVal FilePath As String, ByVal Order As Endian, ByVal Position As Long, ByVal Access As FileAccess, ByVal Share As FileShare)
        Stream = New FileStream(FilePath, FileMode.Open, Access, Share)
        Stream.Position = Position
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

    'Throws at the end of the file, so a value past the end is never read as 0.
    Public Function ReadInt32() As Integer
        Dim Bytes(3) As Byte
        If Stream.Read(Bytes, 0, 4) < 4 Then Throw New EndOfStreamException()
        If BitConverter.IsLittleEndian <> (Order = Endian.Little) Then Array.Reverse(Bytes)
        Return BitConverter.ToInt32(Bytes, 0)
    End Function

    Public Sub Close(ByVal CloseFile As Boolean, ByVal Dispose As Boolean)
        Stream.Close()
    End Sub
End Class
