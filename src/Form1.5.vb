' Reads a user-chosen binary file, decodes it into form-level arrays indexed 35 to 284, and shows
' the values at one selected index in the detail labels. An open dialog's FileOk handler sets the
' layout and envelope flags, then RecallSignature fills the arrays. SignatureDetails then writes
' the labels at the current index, and Invalidate repaints the picture box. A second file can be
' decoded the same way into parallel overlay arrays, whose labels appear only once bOverlay is
' set. The view buttons store the chosen group in pbxSignature.Tag, and saving writes the bytes
' last read back to disk unchanged.
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Runs after the user accepts a file in the open dialog. bEnvelope and Talsaro_Signature must
    ''' be set here before RecallSignature, because it reads both to choose byte offsets and whether
    ''' to load envelope data.
    ''' </summary>
    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        ' Every step runs inside the Try, so an IO or decoding exception ends in a message box
        ' rather than escaping the dialog event.
        Try
            FileName = OpenFile.FileName
            FileInfo = My.Computer.FileSystem.GetFileInfo(FileName)
            ' The file length in bytes decides below whether the envelope blocks are decoded.
            Dim itemSize As Long = FileLen(FileName)

            If FileName = "" Then
                MsgBox("You must select a file", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "File Error")
            End If

            ' The extension test ignores case, so ".sws", ".SWS" and ".Sws" are all accepted.
            If OpenFile.FileName.EndsWith(".sws", StringComparison.OrdinalIgnoreCase) Or OpenFile.FileName.EndsWith(".sig", StringComparison.OrdinalIgnoreCase) Then

                ' Files over 5000 bytes are taken to carry envelope blocks. For example, a
                ' 4500-byte file leaves bEnvelope False, and RecallSignature then skips every
                ' envelope array.
                If itemSize > 5000 Then
                    bEnvelope = True
                Else
                    bEnvelope = False
                End If

                ' A .sws name selects the second byte layout, and every other accepted name (.sig)
                ' selects the first.
                If OpenFile.FileName.EndsWith(".sws", StringComparison.OrdinalIgnoreCase) Then
                    Talsaro_Signature = True
                Else
                    Talsaro_Signature = False
                End If

                ' Decoding must come first, because SignatureDetails reads the new arrays and the
                ' repaint draws from them.
                RecallSignature()
                SignatureDetails()
                pbxSignature.Invalidate()

            Else

                ' For any other extension, the previously loaded data and both flags stay as they
                ' were.
                MsgBox("Incorrect file type. Only 'sws' or 'sig' files are supported", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "File Error")

            End If

        Catch excpt As Exception
            MsgBox(excpt.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' No extension filter is applied to the overlay, so any name not ending in .sws is decoded
    ''' with the first layout.
    ''' </summary>
    Private Sub OpenOverlaySig_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenOverlaySig.FileOk
        OverlayFileName = OpenOverlaySig.FileName
        Try
            If OverlayFileName = "" Then
                MsgBox("You must select a file", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "File Error")
            End If

            If OverlayFileName.EndsWith(".sws", StringComparison.OrdinalIgnoreCase) Then
                Talsaro_Signature_Overlay = True
            Else
                Talsaro_Signature_Overlay = False
            End If


            ' SignatureDetails is called after decoding so that both label rows reflect the new
            ' overlay at the current index.
            RecallOverlaySignature()
            SignatureDetails()
            pbxSignature.Invalidate()

        Catch excpt As Exception
            MsgBox(excpt.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Writes back exactly the bytes last read by RecallSignature; nothing decoded or displayed is
    ''' written into them.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        If Talsaro_Signature Then
            SaveFileDialog1.DefaultExt = "sws"
        Else
            SaveFileDialog1.DefaultExt = "sig"
        End If

        SaveFileName = SaveFileDialog1.FileName
        ' With append set to False, an existing file at that path is replaced rather than
        ' extended.
        My.Computer.FileSystem.WriteAllBytes(SaveFileName, returnSignature, False)
    End Sub
#End Region

#Region "Open Signature"
    ''' <summary>
    ''' Reads the whole file into returnSignature, which the save handler reuses, then decodes
    ''' capacities, distance, CCM and tonnage for indices 35 to 284. It also decodes the envelope
    ''' arrays when bEnvelope is set. The two layouts differ only by fixed shifts: header bytes sit
    ''' 10 later in .sws, the sample stream 10 later, the high envelope block 22 later and the low
    ''' block 34 later.
    ''' </summary>
    Public Sub RecallSignature()
        ' Holds the current byte offsets. Slots 0 to 6 serve the main stream, 12 to 16 the high
        ' envelope and 22 to 26 the low envelope; no other slot is used.
        Dim download_info(30) As Integer
        ' Slots 0/2, 1/3, 5/7 and 6/8 pair the high and low hex digits of four capacities; temp(4)
        ' is never set.
        Dim temp(8) As String

        Try
            returnSignature = My.Computer.FileSystem.ReadAllBytes(FileName)

            If Talsaro_Signature = False Then

                ' This byte is only tested for being nonzero, which picks the divisor below.
                Decimal_Place = returnSignature(4001)
                ' Each capacity is two bytes with the high byte at the odd offset. The hex strings
                ' are joined and parsed, the low byte kept at two digits, e.g. "1" & "04" gives
                ' 0x104 = 260.
                temp(0) = Hex(returnSignature(4021))
                temp(2) = returnSignature(4020).ToString("X2")
                temp(1) = Hex(returnSignature(4023))
                temp(3) = returnSignature(4022).ToString("X2")
                temp(5) = Hex(returnSignature(4031))
                temp(7) = returnSignature(4030).ToString("X2")
                temp(6) = Hex(returnSignature(4033))
                temp(8) = returnSignature(4032).ToString("X2")

                'Total Distance Scan
                download_info(0) = 2
                ' Slot 0 is distance, slot 1 is CCM, and slots 2 to 6 are total, LR, RR, LF and RF
                ' tonnage. The loop moves each slot 16 bytes per index.
                download_info(1) = 3
                download_info(2) = 4
                download_info(3) = 5
                download_info(4) = 6
                download_info(5) = 7
                download_info(6) = 8

                'High Envelope Load: total, LR, RR, LF, RF
                download_info(12) = 4100
                download_info(13) = 4101
                download_info(14) = 4102
                download_info(15) = 4103
                download_info(16) = 4104

                'Low Envelope Load: total, LR, RR, LF, RF
                download_info(22) = 8196
                download_info(23) = 8197
                download_info(24) = 8198
                download_info(25) = 8199
                download_info(26) = 8200

            Else

                ' The .sws layout keeps the same field order as the .sig branch, with every offset
                ' shifted as described above.
                Decimal_Place = returnSignature(4011)
                temp(0) = Hex(returnSignature(4031))
                temp(2) = returnSignature(4030).ToString("X2")
                temp(1) = Hex(returnSignature(4033))
                temp(3) = returnSignature(4032).ToString("X2")
                temp(5) = Hex(returnSignature(4041))
                temp(7) = returnSignature(4040).ToString("X2")
                temp(6) = Hex(returnSignature(4043))
                temp(8) = returnSignature(4042).ToString("X2")

                'Total Distance Scan
                download_info(0) = 12
                download_info(1) = 13
                download_info(2) = 14
                download_info(3) = 15
                download_info(4) = 16
                download_info(5) = 17
                download_info(6) = 18

                'High Envelope Load: total, LR, RR, LF, RF
                download_info(12) = 4122
                download_info(13) = 4123
                download_info(14) = 4124
                download_info(15) = 4125
                download_info(16) = 4126

                'Low Envelope Load: total, LR, RR, LF, RF
                download_info(22) = 8230
                download_info(23) = 8231
                download_info(24) = 8232
                download_info(25) = 8233
                download_info(26) = 8234

            End If

            ' A nonzero decimal-place byte divides all four capacities by 10.
            If Decimal_Place > 0 Then
                Scale_Factor = 10
            Else
                Scale_Factor = 1
            End If

            ' The high byte is unpadded and the low byte padded, e.g. 0x0F and 0xA0 give "F" &
            ' "A0" = 0xFA0 = 4000. With Scale_Factor 10 that becomes 400.
            FileCapacity(0) = Convert.ToInt32((temp(0) & temp(2)), 16)
            FileCapacity(1) = Convert.ToInt32((temp(1) & temp(3)), 16)
            FileCapacity(5) = Convert.ToInt32((temp(5) & temp(7)), 16)
            FileCapacity(6) = Convert.ToInt32((temp(6) & temp(8)), 16)

            ' CInt rounds halves to even, so 2605 / 10 gives 260 and 2615 / 10 gives 262.
            FileCapacity(0) = CInt(FileCapacity(0) / Scale_Factor)
            FileCapacity(1) = CInt(FileCapacity(1) / Scale_Factor)
            FileCapacity(5) = CInt(FileCapacity(5) / Scale_Factor)
            FileCapacity(6) = CInt(FileCapacity(6) / Scale_Factor)

            ' Each sample is (byte − 64) × capacity / 128, so a byte of 64 gives 0, 192 gives the
            ' full capacity and 0 gives minus half. With byte 96 and capacity 400, 32 × 400 / 128
            ' = 100. Index 35 is read at the base offsets, before the loop first advances them.
            iCCM_Total(35) = CInt(((returnSignature(download_info(1)) - 64) * FileCapacity(0)) / 128)
            iCCM(35) = CInt(((returnSignature(download_info(1)) - 64) * FileCapacity(1)) / 128)
            ' Distance is the byte divided by 4 and rounded by CInt, e.g. 201 / 4 = 50.25 becomes
            ' 50.
            iDistance(35) = CInt(returnSignature(download_info(0)) / 4)

            ' Tonnage at index 35 is forced to zero; no byte is read for it.
            iOuterTotalTonnage(35) = 0
            iOuterLRTonnage(35) = 0
            iOuterRRTonnage(35) = 0
            iOuterLFTonnage(35) = 0
            iOuterRFTonnage(35) = 0

            If bEnvelope = True Then

                ' All ten envelope values, the totals included, are scaled by FileCapacity(1).
                iOuterHighEnvTotalTonnage(35) = CInt(((returnSignature(download_info(12)) - 64) * FileCapacity(1)) / 128)
                iOuterHighEnvLRTonnage(35) = CInt(((returnSignature(download_info(13)) - 64) * FileCapacity(1)) / 128)
                iOuterHighEnvRRTonnage(35) = CInt(((returnSignature(download_info(14)) - 64) * FileCapacity(1)) / 128)
                iOuterHighEnvLFTonnage(35) = CInt(((returnSignature(download_info(15)) - 64) * FileCapacity(1)) / 128)
                iOuterHighEnvRFTonnage(35) = CInt(((returnSignature(download_info(16)) - 64) * FileCapacity(1)) / 128)

                iOuterLowEnvTotalTonnage(35) = CInt(((returnSignature(download_info(22)) - 64) * FileCapacity(1)) / 128)
                iOuterLowEnvLRTonnage(35) = CInt(((returnSignature(download_info(23)) - 64) * FileCapacity(1)) / 128)
                iOuterLowEnvRRTonnage(35) = CInt(((returnSignature(download_info(24)) - 64) * FileCapacity(1)) / 128)
                iOuterLowEnvLFTonnage(35) = CInt(((returnSignature(download_info(25)) - 64) * FileCapacity(1)) / 128)
                iOuterLowEnvRFTonnage(35) = CInt(((returnSignature(download_info(26)) - 64) * FileCapacity(1)) / 128)

            End If

            ' Each pass adds 16 before reading, so index i reads base + 16 × (i − 35). For .sig,
            ' distance at index 36 comes from byte 18 and at index 284 from byte 3986.
            For i = 36 To 284

                download_info(0) = download_info(0) + 16
                download_info(1) = download_info(1) + 16
                download_info(2) = download_info(2) + 16
                download_info(3) = download_info(3) + 16
                download_info(4) = download_info(4) + 16
                download_info(5) = download_info(5) + 16
                download_info(6) = download_info(6) + 16

                iCCM_Total(i) = CInt(((returnSignature(download_info(1)) - 64) * FileCapacity(0)) / 128)
                iCCM(i) = CInt(((returnSignature(download_info(1)) - 64) * FileCapacity(1)) / 128)
                iDistance(i) = CInt(returnSignature(download_info(0)) / 4)

                ' Indices 36 to 74 ignore the moving offsets and copy fixed bytes. Those bytes are
                ' exactly where index 75 reads (4 + 16 × 40 = 644, or 14 + 640 = 654 for .sws), so
                ' indices 36 to 74 repeat index 75's tonnage. The offsets still advance during
                ' these passes.
                If i < 75 Then
                    If Talsaro_Signature = False Then
                        ' The detail total reads the same byte as the total but scales it by
                        ' FileCapacity(0) instead of FileCapacity(1).
                        iOuterTotalTonnage(i) = CDec(((returnSignature(644) - 64) * FileCapacity(1)) / 128)
                        iOuterTotalTonnageDetail(i) = CDec(((returnSignature(644) - 64) * FileCapacity(0)) / 128)
                        iOuterLRTonnage(i) = CDec(((returnSignature(645) - 64) * FileCapacity(1)) / 128)
                        iOuterRRTonnage(i) = CDec(((returnSignature(646) - 64) * FileCapacity(1)) / 128)
                        iOuterLFTonnage(i) = CDec(((returnSignature(647) - 64) * FileCapacity(1)) / 128)
                        iOuterRFTonnage(i) = CDec(((returnSignature(648) - 64) * FileCapacity(1)) / 128)

                    Else
                        iOuterTotalTonnage(i) = CDec(((returnSignature(654) - 64) * FileCapacity(1)) / 128)
                        iOuterTotalTonnageDetail(i) = CDec(((returnSignature(654) - 64) * FileCapacity(0)) / 128)
                        iOuterLRTonnage(i) = CDec(((returnSignature(655) - 64) * FileCapacity(1)) / 128)
                        iOuterRRTonnage(i) = CDec(((returnSignature(656) - 64) * FileCapacity(1)) / 128)
                        iOuterLFTonnage(i) = CDec(((returnSignature(657) - 64) * FileCapacity(1)) / 128)
                        iOuterRFTonnage(i) = CDec(((returnSignature(658) - 64) * FileCapacity(1)) / 128)
                    End If
                Else
                    iOuterTotalTonnage(i) = CDec(((returnSignature(download_info(2)) - 64) * FileCapacity(1)) / 128)
                    iOuterTotalTonnageDetail(i) = CDec(((returnSignature(download_info(2)) - 64) * FileCapacity(0)) / 128)
                    iOuterLRTonnage(i) = CDec(((returnSignature(download_info(3)) - 64) * FileCapacity(1)) / 128)
                    iOuterRRTonnage(i) = CDec(((returnSignature(download_info(4)) - 64) * FileCapacity(1)) / 128)
                    iOuterLFTonnage(i) = CDec(((returnSignature(download_info(5)) - 64) * FileCapacity(1)) / 128)
                    iOuterRFTonnage(i) = CDec(((returnSignature(download_info(6)) - 64) * FileCapacity(1)) / 128)
                End If
            Next

            ' The envelope offsets start again from their bases here. The highest byte read is
            ' 8200 + 3984 = 12184 for .sig and 12218 for .sws. A file above 5000 bytes but shorter
            ' than that throws partway through, and the Catch reports it with the arrays part
            ' filled.
            If bEnvelope = True Then

                For i = 36 To 284
                    download_info(12) = download_info(12) + 16
                    download_info(13) = download_info(13) + 16
                    download_info(14) = download_info(14) + 16
                    download_info(15) = download_info(15) + 16
                    download_info(16) = download_info(16) + 16

                    download_info(22) = download_info(22) + 16
                    download_info(23) = download_info(23) + 16
                    download_info(24) = download_info(24) + 16
                    download_info(25) = download_info(25) + 16
                    download_info(26) = download_info(26) + 16

                    iOuterHighEnvTotalTonnage(i) = CInt(((returnSignature(download_info(12)) - 64) * FileCapacity(1)) / 128)
                    iOuterHighEnvLRTonnage(i) = CInt(((returnSignature(download_info(13)) - 64) * FileCapacity(1)) / 128)
                    iOuterHighEnvRRTonnage(i) = CInt(((returnSignature(download_info(14)) - 64) * FileCapacity(1)) / 128)
                    iOuterHighEnvLFTonnage(i) = CInt(((returnSignature(download_info(15)) - 64) * FileCapacity(1)) / 128)
                    iOuterHighEnvRFTonnage(i) = CInt(((returnSignature(download_info(16)) - 64) * FileCapacity(1)) / 128)

                    iOuterLowEnvTotalTonnage(i) = CInt(((returnSignature(download_info(22)) - 64) * FileCapacity(1)) / 128)
                    iOuterLowEnvLRTonnage(i) = CInt(((returnSignature(download_info(23)) - 64) * FileCapacity(1)) / 128)
                    iOuterLowEnvRRTonnage(i) = CInt(((returnSignature(download_info(24)) - 64) * FileCapacity(1)) / 128)
                    iOuterLowEnvLFTonnage(i) = CInt(((returnSignature(download_info(25)) - 64) * FileCapacity(1)) / 128)
                    iOuterLowEnvRFTonnage(i) = CInt(((returnSignature(download_info(26)) - 64) * FileCapacity(1)) / 128)
                Next
            End If

            ' These menu items and the title are only reached when decoding finishes without an
            ' exception.
            OpenToolStripMenuItem1.Enabled = True
            PrintToolStripMenuItem.Enabled = True
            SaveAsToolStripMenuItem1.Enabled = True
            Me.Text = "Signature Viewer - " & FileName

        Catch excpt As Exception
            MsgBox(excpt.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes a second file with the same header and tonnage rules into the _Overlay fields. It
    ''' reads no distance, CCM or envelope data, and the byte array is local, so it is not kept
    ''' after return.
    ''' </summary>
    Public Sub RecallOverlaySignature()
        ' Slots 0 to 4 are total, LR, RR, LF and RF, so slot 0 starts where the main method's slot
        ' 2 starts.
        Dim download_info(9) As Integer
        Dim temp(8) As String

        Try
            Dim OverlaySignature() As Byte = My.Computer.FileSystem.ReadAllBytes(OverlayFileName)

            If Talsaro_Signature_Overlay = False Then

                Decimal_Place_Overlay = OverlaySignature(4001)
                temp(0) = Hex(OverlaySignature(4021))
                temp(2) = OverlaySignature(4020).ToString("X2")
                temp(1) = Hex(OverlaySignature(4023))
                temp(3) = OverlaySignature(4022).ToString("X2")
                temp(5) = Hex(OverlaySignature(4031))
                temp(7) = OverlaySignature(4030).ToString("X2")
                temp(6) = Hex(OverlaySignature(4033))
                temp(8) = OverlaySignature(4032).ToString("X2")

                'Total Distance Scan
                download_info(0) = 4
                download_info(1) = 5
                download_info(2) = 6
                download_info(3) = 7
                download_info(4) = 8

            Else

                Decimal_Place_Overlay = OverlaySignature(4011)
                temp(0) = Hex(OverlaySignature(4031))
                temp(2) = OverlaySignature(4030).ToString("X2")
                temp(1) = Hex(OverlaySignature(4033))
                temp(3) = OverlaySignature(4032).ToString("X2")
                temp(5) = Hex(OverlaySignature(4041))
                temp(7) = OverlaySignature(4040).ToString("X2")
                temp(6) = Hex(OverlaySignature(4043))
                temp(8) = OverlaySignature(4042).ToString("X2")

                'Total Distance Scan
                download_info(0) = 14
                download_info(1) = 15
                download_info(2) = 16
                download_info(3) = 17
                download_info(4) = 18

            End If


            If Decimal_Place_Overlay > 0 Then
                Scale_Factor_Overlay = 10
            Else
                Scale_Factor_Overlay = 1
            End If

            ' Uses the same hex join as RecallSignature, e.g. "F" & "A0" = 4000 before scaling.
            FileCapacity_Overlay(0) = Convert.ToInt32((temp(0) & temp(2)), 16)
            FileCapacity_Overlay(1) = Convert.ToInt32((temp(1) & temp(3)), 16)

            FileCapacity_Overlay(5) = Convert.ToInt32((temp(5) & temp(7)), 16)
            FileCapacity_Overlay(6) = Convert.ToInt32((temp(6) & temp(8)), 16)

            FileCapacity_Overlay(0) = CInt(FileCapacity_Overlay(0) / Scale_Factor_Overlay)
            FileCapacity_Overlay(1) = CInt(FileCapacity_Overlay(1) / Scale_Factor_Overlay)
            FileCapacity_Overlay(5) = CInt(FileCapacity_Overlay(5) / Scale_Factor_Overlay)
            FileCapacity_Overlay(6) = CInt(FileCapacity_Overlay(6) / Scale_Factor_Overlay)

            ' As in the main decode, index 35 of every overlay tonnage array is zero.
            iOuterOverlayTotalTonnage(35) = 0
            iOuterOverlayLRTonnage(35) = 0
            iOuterOverlayRRTonnage(35) = 0
            iOuterOverlayLFTonnage(35) = 0
            iOuterOverlayRFTonnage(35) = 0

            ' Offsets advance 16 per index, and indices 36 to 74 again copy index 75's bytes (644
            ' to 648 or 654 to 658).
            For i = 36 To 284

                download_info(0) = download_info(0) + 16
                download_info(1) = download_info(1) + 16
                download_info(2) = download_info(2) + 16
                download_info(3) = download_info(3) + 16
                download_info(4) = download_info(4) + 16

                If i < 75 Then
                    If Talsaro_Signature_Overlay = False Then
                        iOuterOverlayTotalTonnage(i) = CDec(((OverlaySignature(644) - 64) * FileCapacity_Overlay(1)) / 128)
                        iOuterOverlayTotalTonnageDetail(i) = CDec(((OverlaySignature(644) - 64) * FileCapacity_Overlay(0)) / 128)
                        iOuterOverlayLRTonnage(i) = CDec(((OverlaySignature(645) - 64) * FileCapacity_Overlay(1)) / 128)
                        iOuterOverlayRRTonnage(i) = CDec(((OverlaySignature(646) - 64) * FileCapacity_Overlay(1)) / 128)
                        iOuterOverlayLFTonnage(i) = CDec(((OverlaySignature(647) - 64) * FileCapacity_Overlay(1)) / 128)
                        iOuterOverlayRFTonnage(i) = CDec(((OverlaySignature(648) - 64) * FileCapacity_Overlay(1)) / 128)

                    Else
                        iOuterOverlayTotalTonnage(i) = CDec(((OverlaySignature(654) - 64) * FileCapacity_Overlay(1)) / 128)
                        iOuterOverlayTotalTonnageDetail(i) = CDec(((OverlaySignature(654) - 64) * FileCapacity_Overlay(0)) / 128)
                        iOuterOverlayLRTonnage(i) = CDec(((OverlaySignature(655) - 64) * FileCapacity_Overlay(1)) / 128)
                        iOuterOverlayRRTonnage(i) = CDec(((OverlaySignature(656) - 64) * FileCapacity_Overlay(1)) / 128)
                        iOuterOverlayLFTonnage(i) = CDec(((OverlaySignature(657) - 64) * FileCapacity_Overlay(1)) / 128)
                        iOuterOverlayRFTonnage(i) = CDec(((OverlaySignature(658) - 64) * FileCapacity_Overlay(1)) / 128)
                    End If

                Else
                    ' From index 75 on, the offsets advance, so index 284 reads total tonnage at 4
                    ' + 16 × 249 = 3988 in the first layout.
                    iOuterOverlayTotalTonnage(i) = CDec(((OverlaySignature(download_info(0)) - 64) * FileCapacity_Overlay(1)) / 128)
                    iOuterOverlayTotalTonnageDetail(i) = CDec(((OverlaySignature(download_info(0)) - 64) * FileCapacity_Overlay(0)) / 128)
                    iOuterOverlayLRTonnage(i) = CDec(((OverlaySignature(download_info(1)) - 64) * FileCapacity_Overlay(1)) / 128)
                    iOuterOverlayRRTonnage(i) = CDec(((OverlaySignature(download_info(2)) - 64) * FileCapacity_Overlay(1)) / 128)
                    iOuterOverlayLFTonnage(i) = CDec(((OverlaySignature(download_info(3)) - 64) * FileCapacity_Overlay(1)) / 128)
                    iOuterOverlayRFTonnage(i) = CDec(((OverlaySignature(download_info(4)) - 64) * FileCapacity_Overlay(1)) / 128)
                End If

            Next
            ' The detail labels only show overlay values once this flag is set, so a file that
            ' fails to decode is not shown as an overlay.
            bOverlay = True
            ' This item is enabled only once an overlay decodes without an exception.
            HideToolStripMenuItem1.Enabled = True
        Catch excpt As Exception
            MsgBox(excpt.ToString)
        End Try

    End Sub
#End Region

#Region "View Button Clicks"

    ''' <summary>
    ''' Tag 0 marks the corner view, for which SignatureDetails maps the mouse with its own formula.
    ''' </summary>
    Private Sub cmdCorner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorner.Click

        pbxSignature.Tag = 0
        pbxSignature.Invalidate()
    End Sub
    ''' <summary>
    ''' Each view button only stores its group in Tag and queues a repaint; the decoded arrays and
    ''' the current index are left alone.
    ''' </summary>
    Private Sub cmdAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAll.Click

        pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_ALL
        pbxSignature.Invalidate()
    End Sub
    Private Sub cmdTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTotal.Click

        pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_TOTAL
        pbxSignature.Invalidate()
    End Sub
    Private Sub cmdLR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLR.Click

        pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_LR
        pbxSignature.Invalidate()
    End Sub
    Private Sub cmdRR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRR.Click

        pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_RR
        pbxSignature.Invalidate()
    End Sub
    Private Sub cmdLF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLF.Click

        pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_LF
        pbxSignature.Invalidate()
    End Sub
    Private Sub cmdRF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRF.Click

        pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_RF
        pbxSignature.Invalidate()
    End Sub
#End Region

#Region "HScroll to changeGraphs"
    ''' <summary>
    ''' Scrolling moves the index. It enables the exit button, refreshes the labels, then repaints
    ''' so the drawing matches the labels.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        cmdExitDetailScan.Enabled = True
        SignatureDetails()
        pbxSignature.Invalidate()
    End Sub
    ''' <summary>
    ''' Picks the index from the mouse when Click_On_PBX is set, otherwise from the scroll bar. It
    ''' clamps the index to 35 through 284, the range the decode methods fill, and writes every
    ''' label from the shared arrays.
    ''' </summary>
    Public Sub SignatureDetails()

        If Click_On_PBX Then

            If pbxSignature.Tag = 0 Then

                ' x is the cursor's screen X minus the form's Left plus the box's Left. Below 15
                ' it maps to 4 and above 544 to 284. From 15 to 284 it maps to x + 17 (100 gives
                ' 117), and from 285 to 544 to x − 267 (400 gives 133), so the two halves cover
                ' overlapping index ranges.
                If Cursor.Position.X - (Me.Left + pbxSignature.Left) < 15 Then
                    Degree = 4
                ElseIf Cursor.Position.X - (Me.Left + pbxSignature.Left) > 544 Then
                    Degree = 284
                ElseIf Cursor.Position.X - (Me.Left + pbxSignature.Left) > 4 And (Cursor.Position.X - (Me.Left + pbxSignature.Left) < 285) Then
                    Degree = (Cursor.Position.X - (Me.Left + pbxSignature.Left)) + 17
                Else
                    Degree = (Cursor.Position.X - (Me.Left + pbxSignature.Left)) - 267
                End If

                ' The scroll bar is never set below 35 here, even though Degree may still be lower
                ' until the clamp further down.
                If Degree < 35 Then
                    HScrollBar1.Value = 35
                Else
                    HScrollBar1.Value = Degree
                End If

            Else

                If (Cursor.Position.X - (Me.Left + pbxSignature.Left)) < 4 Then
                    Degree = 36
                ElseIf (Cursor.Position.X - (Me.Left + pbxSignature.Left)) > 544 Then
                    Degree = 276
                Else
                    ' Outside the corner view, x is spread linearly: 225 / 2.249 + 34 is about
                    ' 134, and 544 gives about 276. Positions beyond the ends are pinned to 36 and
                    ' 276.
                    Degree = (Cursor.Position.X - (Me.Left + pbxSignature.Left)) / 2.249D + 34
                End If
                HScrollBar1.Value = Degree
            End If
        Else

            ' Without a click, the scroll bar alone drives the index.
            Degree = HScrollBar1.Value
        End If

        ' This clamp keeps every array read below in range, e.g. the corner mapping's 4 becomes
        ' 35.
        If Degree < 35 Then
            Degree = 35
        ElseIf Degree > 284 Then
            Degree = 284
        End If

        lblDeg_Total.Text = Degree.ToString

        ' Index and distance are the same in all five columns. The total column's load and CCM use
        ' the FileCapacity(0)-scaled arrays, while the other columns use FileCapacity(1).
        lblDist_Total.Text = iDistance(Degree).ToString
        ' Math.Round to one decimal rounds halves to even.
        lblLoad_Total.Text = (Math.Round(iOuterTotalTonnageDetail(Degree), 1)).ToString
        lblCCM_Total.Text = iCCM_Total(Degree).ToString

        lblDeg_LR.Text = Degree.ToString
        lblDist_LR.Text = iDistance(Degree).ToString
        lblLoad_LR.Text = (Math.Round(iOuterLRTonnage(Degree), 1)).ToString
        lblCCM_LR.Text = iCCM(Degree).ToString

        lblDeg_RR.Text = Degree.ToString
        lblDist_RR.Text = iDistance(Degree).ToString
        lblLoad_RR.Text = (Math.Round(iOuterRRTonnage(Degree), 1)).ToString
        lblCCM_RR.Text = iCCM(Degree).ToString

        lblDeg_LF.Text = Degree.ToString
        lblDist_LF.Text = iDistance(Degree).ToString
        lblLoad_LF.Text = (Math.Round(iOuterLFTonnage(Degree), 1)).ToString
        lblCCM_LF.Text = iCCM(Degree).ToString

        lblDeg_RF.Text = Degree.ToString
        lblDist_RF.Text = iDistance(Degree).ToString
        lblLoad_RF.Text = (Math.Round(iOuterRFTonnage(Degree), 1)).ToString
        lblCCM_RF.Text = iCCM(Degree).ToString

        ' The overlay row reuses the main iDistance because the overlay decode fills no distance
        ' array.
        If bOverlay = True Then

            lblODeg_Total.Text = Degree.ToString
            lblODist_Total.Text = iDistance(Degree).ToString
            lblOLoad_Total.Text = (Math.Round(iOuterOverlayTotalTonnageDetail(Degree), 1)).ToString

            lblODeg_LR.Text = Degree.ToString
            lblODist_LR.Text = iDistance(Degree).ToString
            lblOLoad_LR.Text = (Math.Round(iOuterOverlayLRTonnage(Degree), 1)).ToString


            lblODeg_RR.Text = Degree.ToString
            lblODist_RR.Text = iDistance(Degree).ToString
            lblOLoad_RR.Text = (Math.Round(iOuterOverlayRRTonnage(Degree), 1)).ToString

            lblODeg_LF.Text = Degree.ToString
            lblODist_LF.Text = iDistance(Degree).ToString
            lblOLoad_LF.Text = (Math.Round(iOuterOverlayLFTonnage(Degree), 1)).ToString

            lblODeg_RF.Text = Degree.ToString
            lblODist_RF.Text = iDistance(Degree).ToString
            lblOLoad_RF.Text = (Math.Round(iOuterOverlayRFTonnage(Degree), 1)).ToString

        End If
    End Sub
    ''' <summary>
    ''' Disables the button that scrolling enabled, then queues a repaint.
    ''' </summary>
    Private Sub cmdExitDetailScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitDetailScan.Click

        cmdExitDetailScan.Enabled = False
        pbxSignature.Invalidate()
    End Sub
#End Region

End Class
