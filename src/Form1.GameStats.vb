Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown25 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown26 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown27 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown28 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown29 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown30 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown31 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown32 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown33 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown34 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown35 As System.Windows.Forms.NumericUpDown

    Public Sub ReadstatsGameStats(ByVal FilePath As String)

        Dim PS2Reader As New PackageIO.Reader(FilePath, PackageIO.Endian.Little, 0L, FileAccess.Read, FileShare.ReadWrite) 'Little Endian file (stats/statsgamestats)
        Dim xbReader As New PackageIO.Reader(FilePath, PackageIO.Endian.Big, 0L, FileAccess.Read, FileShare.ReadWrite) 'Big Endian file (stats/statsgamestats) 

#Region "merc1"
        'since many of the merc stats were at same position in relation to location
        'honestly didn't know of any better way to do it... maybe I should have been more creative :-/ 

        Try

            PS2Reader.Position = &H766D8 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown1.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown1.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown1.Enabled = False
            'When it attempts to read the XB360 file
            'Will crash at the above location (ex >> outside program zone) 
            ' Will ignore exceptions and do continue to do rest of the procedure 

        End Try

        Try

            PS2Reader.Position = &H766DC 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown2.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown2.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown2.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H766E0 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown3.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown3.Enabled = True


        Catch ex As Exception
            Me.NumericUpDown3.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H766E4 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown4.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown4.Enabled = True


        Catch ex As Exception
            Me.NumericUpDown4.Enabled = False


        End Try




        Try

            PS2Reader.Position = &H6298 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown5.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown5.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown5.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H62C8 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown6.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown6.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown6.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H6284 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown7.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown7.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown7.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H62CC 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown8.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown8.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown8.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H628C 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown9.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown9.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown9.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H62AC 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown10.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown10.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown10.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H62B0 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown11.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown11.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown11.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H62B8 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown12.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown12.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown12.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H62BC 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown13.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown13.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown13.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H62B4 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown14.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown14.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown14.Enabled = False

        End Try


        Try

            PS2Reader.Position = &H62C0 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown15.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown15.Enabled = True

        Catch ex As Exception
            Me.NumericUpDown15.Enabled = False

        End Try

        ''''XB POSITIONING 

        Try

            xbReader.Position = &HCDE4
            Me.NumericUpDown16.Value = xbReader.ReadInt32()
            Me.NumericUpDown16.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown16.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE14 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown17.Value = xbReader.ReadInt32()
            Me.NumericUpDown17.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown17.Enabled = False

        End Try


        Try

            xbReader.Position = &HCDD0 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown18.Value = xbReader.ReadInt32()
            Me.NumericUpDown18.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown18.Enabled = False
        End Try

        Try

            xbReader.Position = &HCE18 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown19.Value = xbReader.ReadInt32()
            Me.NumericUpDown19.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown19.Enabled = False
        End Try


        Try

            xbReader.Position = &HCDD8 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown20.Value = xbReader.ReadInt32()
            Me.NumericUpDown20.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown20.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE0C 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown21.Value = xbReader.ReadInt32()
            Me.NumericUpDown21.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown21.Enabled = False
        End Try

        Try

            xbReader.Position = &HCDFC 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown22.Value = xbReader.ReadInt32()
            Me.NumericUpDown22.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown22.Enabled = False
        End Try


        Try

            xbReader.Position = &HCDF8 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown23.Value = xbReader.ReadInt32()
            Me.NumericUpDown23.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown23.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE00 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown24.Value = xbReader.ReadInt32()
            Me.NumericUpDown24.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown24.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE08 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown25.Value = xbReader.ReadInt32()
            Me.NumericUpDown25.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown25.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE04 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown26.Value = xbReader.ReadInt32()
            Me.NumericUpDown26.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown26.Enabled = False
        End Try
#End Region

#Region "merc2"
        'now for merc 2 :-D 

        Try

            PS2Reader.Position = &H6308 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown27.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown27.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown27.Enabled = False
        End Try

        Try

            PS2Reader.Position = &H6310 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown28.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown28.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown28.Enabled = False
        End Try

        Try

            PS2Reader.Position = &H6318 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown29.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown29.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown29.Enabled = False
        End Try


        Try

            PS2Reader.Position = &H6320 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown30.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown30.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown30.Enabled = False
        End Try


        Try

            PS2Reader.Position = &H6328 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown31.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown31.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown31.Enabled = False
        End Try


        Try

            PS2Reader.Position = &H6330 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown32.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown32.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown32.Enabled = False
        End Try

        Try

            PS2Reader.Position = &H6338 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown33.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown33.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown33.Enabled = False
        End Try

        Try

            PS2Reader.Position = &H6340 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown34.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown34.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown34.Enabled = False
        End Try

        Try

            PS2Reader.Position = &H6348 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown35.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown35.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown35.Enabled = False
        End Try


        Try

            PS2Reader.Position = &H6350 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown36.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown36.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown36.Enabled = False
        End Try


        Try

            PS2Reader.Position = &H6358 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown37.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown37.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown37.Enabled = False
        End Try


        Try

            PS2Reader.Position = &H6360 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown38.Value = PS2Reader.ReadInt32()
            Me.NumericUpDown38.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown38.Enabled = False
        End Try


        ''NOW MERC 2 XB 

        Try

            xbReader.Position = &HCE54 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown39.Value = xbReader.ReadInt32()
            Me.NumericUpDown39.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown39.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE5C 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown40.Value = xbReader.ReadInt32()
            Me.NumericUpDown40.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown40.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE64 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown41.Value = xbReader.ReadInt32()
            Me.NumericUpDown41.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown41.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE6C 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown42.Value = xbReader.ReadInt32()
            Me.NumericUpDown42.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown42.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE74 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown43.Value = xbReader.ReadInt32()
            Me.NumericUpDown43.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown43.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE7C 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown44.Value = xbReader.ReadInt32()
            Me.NumericUpDown44.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown44.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE84 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown45.Value = xbReader.ReadInt32()
            Me.NumericUpDown45.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown45.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE8C 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown46.Value = xbReader.ReadInt32()
            Me.NumericUpDown46.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown46.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE94 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown47.Value = xbReader.ReadInt32()
            Me.NumericUpDown47.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown47.Enabled = False
        End Try


        Try

            xbReader.Position = &HCE9C 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown48.Value = xbReader.ReadInt32()
            Me.NumericUpDown48.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown48.Enabled = False
        End Try


        Try

            xbReader.Position = &HCEA4 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown49.Value = xbReader.ReadInt32()
            Me.NumericUpDown49.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown49.Enabled = False
        End Try

        Try

            xbReader.Position = &HCEAC 'Should be no stoppage with PS2, shows 0 value
            Me.NumericUpDown50.Value = xbReader.ReadInt32()
            Me.NumericUpDown50.Enabled = True
        Catch ex As Exception
            Me.NumericUpDown50.Enabled = False

        End Try

#End Region


        PS2Reader.Close(True, True)
        xbReader.Close(True, True)

    End Sub

    Public Sub WritestatsGameStats(ByVal FilePath As String)

        Dim PS2Writer As New PackageIO.Writer(FilePath, PackageIO.Endian.Little) 'Little Endian file (stats/statsgamestats)
        Dim xbWriter As New PackageIO.Writer(FilePath, PackageIO.Endian.Big) 'Big Endian file (stats/statsgamestats)

        'each box goes back where ReadstatsGameStats read it from, in the same byte order
        WriteBoxes(PS2Writer, {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4, NumericUpDown5, NumericUpDown6, NumericUpDown7, NumericUpDown8, NumericUpDown9, NumericUpDown10, NumericUpDown11, NumericUpDown12, NumericUpDown13, NumericUpDown14, NumericUpDown15, NumericUpDown27, NumericUpDown28, NumericUpDown29, NumericUpDown30, NumericUpDown31, NumericUpDown32, NumericUpDown33, NumericUpDown34, NumericUpDown35, NumericUpDown36, NumericUpDown37, NumericUpDown38},
                   {&H766D8, &H766DC, &H766E0, &H766E4, &H6298, &H62C8, &H6284, &H62CC, &H628C, &H62AC, &H62B0, &H62B8, &H62BC, &H62B4, &H62C0, &H6308, &H6310, &H6318, &H6320, &H6328, &H6330, &H6338, &H6340, &H6348, &H6350, &H6358, &H6360})
        WriteBoxes(xbWriter, {NumericUpDown16, NumericUpDown17, NumericUpDown18, NumericUpDown19, NumericUpDown20, NumericUpDown21, NumericUpDown22, NumericUpDown23, NumericUpDown24, NumericUpDown25, NumericUpDown26, NumericUpDown39, NumericUpDown40, NumericUpDown41, NumericUpDown42, NumericUpDown43, NumericUpDown44, NumericUpDown45, NumericUpDown46, NumericUpDown47, NumericUpDown48, NumericUpDown49, NumericUpDown50},
                   {&HCDE4, &HCE14, &HCDD0, &HCE18, &HCDD8, &HCE0C, &HCDFC, &HCDF8, &HCE00, &HCE08, &HCE04, &HCE54, &HCE5C, &HCE64, &HCE6C, &HCE74, &HCE7C, &HCE84, &HCE8C, &HCE94, &HCE9C, &HCEA4, &HCEAC})

        PS2Writer.Close(True, True)
        xbWriter.Close(True, True)

    End Sub

    'A disabled box was not read from the file, so it is not written either.
    Private Sub WriteBoxes(ByVal Writer As PackageIO.Writer, ByVal Boxes As NumericUpDown(), ByVal Offsets As Integer())
        For i As Integer = 0 To Boxes.Length - 1
            If Boxes(i).Enabled Then
                Writer.Position = Offsets(i)
                Writer.WriteInt32(Boxes(i).Value)
            End If
        Next
    End Sub



End Class
