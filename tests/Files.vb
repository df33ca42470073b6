Imports System.IO
Imports System.Text

''' <summary>
''' Writes small measurement files in the layouts that File_Change and DTLood read (1-based
''' positions as FileGet uses them; ASCII header bytes; "HW" fields of 12 bytes padded with NUL).
''' </summary>
Friend Module Files
    ''' <summary>The measurement day of every file: 17 May of this year, the year Text6 starts with.</summary>
    Friend ReadOnly Day As New Date(Date.Now.Year, 5, 17)
    Private ReadOnly DayText As String = Day.ToString("yy-MM-dd")
    ''' <summary>A new empty folder.</summary>
    Friend Function NewFolder() As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "m88xx-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    Private Sub Put(buf As Byte(), pos1 As Integer, text As String)
        Dim bytes = Encoding.ASCII.GetBytes(text)
        Array.Copy(bytes, 0, buf, pos1 - 1, bytes.Length)
    End Sub

    ''' <summary>A 512-byte record of 12-byte fields.</summary>
    Private Function Record(ParamArray fields As String()) As Byte()
        Dim buf(511) As Byte
        For i = 0 To fields.Length - 1
            If fields(i) IsNot Nothing Then Put(buf, i * 12 + 1, fields(i))
        Next
        Return buf
    End Function

    ''' <summary>
    ''' An "HW" file of model 8835/8841/8807 (Tip 41), 8847, MR8880 or 886x-less layouts:
    ''' data(sample, column) with one column per range, two (Max, min) for an RMS file; logic
    ''' nibbles, when given, follow the analog block one byte per sample.
    ''' </summary>
    Friend Sub WriteHw(file As String, model As String, timeDiv As String, tDiv As Integer, vDiv As Integer,
                       ranges As String(), data As Integer(,), Optional rms As Boolean = False,
                       Optional logic As Byte() = Nothing, Optional time As String = "12:34:56")
        Dim samples = data.GetLength(0)
        Dim hd = 1 + ranges.Length + If(logic Is Nothing, 0, 1)
        Using out As New FileStream(file, FileMode.Create)
            out.Write(Record("HW", CStr(hd), model, "", If(rms, "RMS", "MEM"), CStr(samples \ tDiv), CStr(samples),
                             DayText, time, "", CStr(tDiv), timeDiv, "", "", CStr(vDiv), "", "", "", "", "0"), 0, 512)
            For i = 0 To ranges.Length - 1
                out.Write(Record("HC", CStr(i + 1), "ON", "", ranges(i)), 0, 512)
            Next
            If logic IsNot Nothing Then out.Write(Record("HL", "1", "ON"), 0, 512)
            If model.StartsWith("886") Then
                Blocks886(out, data)
                Return
            End If
            For n = 0 To samples - 1
                For c = 0 To data.GetLength(1) - 1
                    Dim v = data(n, c)
                    If model = "MR8880" Then v += 8192
                    If model = "8847" Then
                        out.WriteByte(CByte((v + 16384) \ 256 + 64))
                        out.WriteByte(CByte((v + 16384) Mod 256))
                    Else
                        out.WriteByte(CByte((v >> 8) And 255))
                        out.WriteByte(CByte(v And 255))
                    End If
                Next
            Next
            If logic IsNot Nothing Then out.Write(logic, 0, logic.Length)
        End Using
    End Sub

    ''' <summary>
    ''' The block chain of an 886x file: the LWBBWINF header, one SXACAWMN block of scale factors
    ''' per channel (mantissa 1, offset 0, factor 1000 times the channel number), an end block,
    ''' then LWBBWDAT and LXIIWBLK before the samples, little-endian and stored as 16 times the
    ''' value.
    ''' </summary>
    Private Sub Blocks886(out As IO.FileStream, data As Integer(,))
        Dim channels = data.GetLength(1)
        Dim info(32 + channels * 64 + 16 - 1) As Byte
        Put(info, 1, "LWBBWINF")
        BitConverter.GetBytes(info.Length).CopyTo(info, 16)
        For c = 0 To channels - 1
            Dim b = 32 + c * 64
            Put(info, b + 1, "SXACAWMN")
            BitConverter.GetBytes(CShort(64)).CopyTo(info, b + 12)
            BitConverter.GetBytes(1).CopyTo(info, b + 49)
            BitConverter.GetBytes(CShort(1000 * (c + 1))).CopyTo(info, b + 59)
        Next
        Put(info, 32 + channels * 64 + 1, "LWBBWEND")
        BitConverter.GetBytes(CShort(16)).CopyTo(info, 32 + channels * 64 + 12)
        Dim dat(63) As Byte
        Put(dat, 1, "LWBBWDAT")
        Put(dat, 33, "LXIIWBLK")
        BitConverter.GetBytes(32).CopyTo(dat, 48)
        out.Write(info, 0, info.Length)
        out.Write(dat, 0, dat.Length)
        For n = 0 To data.GetLength(0) - 1
            For c = 0 To channels - 1
                out.Write(BitConverter.GetBytes(CShort(data(n, c) * 16)), 0, 2)
            Next
        Next
    End Sub

    ''' <summary>An 8840 file ("HIOKI8825"): one block of 12-bit samples per enabled channel.</summary>
    Friend Sub Write8840(file As String, timeDiv As String, ranges As String(), data As Integer(,))
        Dim samples = data.GetLength(0)
        Dim head(1023) As Byte
        Put(head, 1, "HIOKI8825")
        Put(head, 16, " 1")
        Put(head, 25, DayText)
        Put(head, 34, "12:34:56")
        Put(head, 42, "0")
        Put(head, 76, "20      ")
        Put(head, 84, CStr(samples).PadRight(7))
        Put(head, 94, timeDiv.PadRight(9))
        Put(head, 117, New String("1"c, ranges.Length).PadRight(8, "0"c))
        For m = 0 To ranges.Length - 1
            Put(head, 139 + m * 28, ranges(m).PadRight(10))
        Next
        Using out As New FileStream(file, FileMode.Create)
            out.Write(head, 0, head.Length)
            For c = 0 To ranges.Length - 1
                For n = 0 To samples - 1
                    out.WriteByte(CByte((data(n, c) + 2048) \ 256))
                    out.WriteByte(CByte((data(n, c) + 2048) Mod 256))
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' An 8420 logger file: one 512-byte block per channel, "OFF" ones included; ranges of the
    ''' blocks that are on, samples of the active channels as signed big-endian words.
    ''' </summary>
    Friend Sub Write8420(file As String, interval As String, ranges As String(), data As Integer(,))
        Dim samples = data.GetLength(0)
        Dim head = Record("HW", CStr(1 + ranges.Length), "8420")
        Put(head, 73, "1       ")
        Put(head, 85, DayText)
        Put(head, 97, " 12:00:30")
        Put(head, 145, interval.PadRight(5))
        Put(head, 181, CStr(samples).PadRight(7))
        Put(head, 205, "0    ")
        Put(head, 469, "00")
        Using out As New FileStream(file, FileMode.Create)
            out.Write(head, 0, 512)
            For k = 0 To ranges.Length - 1
                Dim block(511) As Byte
                Put(block, 1, "HC")
                Put(block, 13, CStr(k + 1).PadLeft(2))
                Put(block, 25, If(ranges(k) Is Nothing, "OFF", "ON "))
                If ranges(k) IsNot Nothing Then Put(block, 49, ranges(k).PadRight(10))
                out.Write(block, 0, 512)
            Next
            For n = 0 To samples - 1
                For c = 0 To data.GetLength(1) - 1
                    out.WriteByte(CByte((data(n, c) >> 8) And 255))
                    out.WriteByte(CByte(data(n, c) And 255))
                Next
            Next
        End Using
    End Sub

    ''' <summary>Samples of sines: amplitude(c) · sin(2π·freq(c)·n/rate + phase(c)°).</summary>
    Friend Function Sines(samples As Integer, rate As Double, amplitude As Double(), phase As Double(), Optional freq As Double() = Nothing) As Integer(,)
        Dim data(samples - 1, amplitude.Length - 1) As Integer
        For n = 0 To samples - 1
            For c = 0 To amplitude.Length - 1
                Dim f = If(freq Is Nothing, 50, freq(c))
                data(n, c) = CInt(Math.Round(amplitude(c) * Math.Sin(2 * Math.PI * f * n / rate + phase(c) * Math.PI / 180)))
            Next
        Next
        Return data
    End Function

    ''' <summary>Rows of a CSV file, split at commas.</summary>
    Friend Function Csv(file As String) As String()()
        Return IO.File.ReadAllLines(file, Encoding.UTF8).Select(Function(l) l.Split(","c)).ToArray()
    End Function
End Module
