Imports System.IO
Imports System.Text

''' <summary>
''' Builds the page's string resource for the build of App.dll: ResGen MARKUP RES.
''' MARKUP holds one section a chunk, each under a line "@@ offset length"; lines before the first
''' one are comments. A section's text is its lines joined by line feeds, padded with spaces at its
''' one {{pad}} mark to its exact length in UTF-8 bytes. RES is written as a Win32 resource file
''' holding the chunks at their offsets, as resource type 0xEBB, name 101, language 0.
''' </summary>
Module Program

    Private Const PadMark As String = "{{pad}}"

    Function Main(ByVal args As String()) As Integer
        Dim lstChunks As New List(Of Tuple(Of Integer, Integer, List(Of String)))
        For Each strLine As String In File.ReadAllLines(args(0))
            If strLine.StartsWith("@@ ") Then
                Dim strParts As String() = strLine.Split(" "c)
                lstChunks.Add(Tuple.Create(Integer.Parse(strParts(1)), Integer.Parse(strParts(2)), New List(Of String)))
            ElseIf lstChunks.Count > 0 Then
                lstChunks(lstChunks.Count - 1).Item3.Add(strLine)
            End If
        Next

        Dim bytData(lstChunks.Max(Function(c) c.Item1 + c.Item2) - 1) As Byte
        For Each chunk As Tuple(Of Integer, Integer, List(Of String)) In lstChunks
            Dim strText As String = String.Join(ChrW(10), chunk.Item3)
            Dim intMark As Integer = strText.IndexOf(PadMark)
            If intMark >= 0 Then strText = strText.Remove(intMark, PadMark.Length)
            Dim intPad As Integer = chunk.Item2 - Encoding.UTF8.GetByteCount(strText)
            If intPad < 0 Then
                Console.Error.WriteLine("ResGen: error: the chunk at offset " & chunk.Item1 & " is " & -intPad & " bytes longer than its slot of " & chunk.Item2 & " bytes.")
                Return 1
            End If
            If intPad > 0 AndAlso intMark < 0 Then
                Console.Error.WriteLine("ResGen: error: the chunk at offset " & chunk.Item1 & " is " & intPad & " bytes short and has no " & PadMark & " mark.")
                Return 1
            End If
            If intMark >= 0 Then strText = strText.Insert(intMark, New String(" "c, intPad))
            Encoding.UTF8.GetBytes(strText).CopyTo(bytData, chunk.Item1)
        Next

        Using bw As New BinaryWriter(File.Create(args(1)))
            WriteHeader(bw, 0, 0, 0, 0)
            WriteHeader(bw, bytData.Length, &HEBB, 101, &H30)
            bw.Write(bytData)
            ' Resource entries are aligned on 4 bytes.
            bw.Write(New Byte((4 - bytData.Length Mod 4) Mod 4 - 1) {})
        End Using
        Return 0
    End Function

    ''' <summary>
    ''' Writes a 32-byte resource header: sizes, type and name as numeric ids, then version,
    ''' memory flags and language 0.
    ''' </summary>
    Private Sub WriteHeader(ByVal bw As BinaryWriter, ByVal intDataSize As Integer, ByVal intType As Integer, ByVal intName As Integer, ByVal intFlags As Integer)
        bw.Write(intDataSize)
        bw.Write(32)
        bw.Write(&HFFFFUS) : bw.Write(CUShort(intType))
        bw.Write(&HFFFFUS) : bw.Write(CUShort(intName))
        bw.Write(0)
        bw.Write(CUShort(intFlags)) : bw.Write(0US)
        bw.Write(0)
        bw.Write(0)
    End Sub

End Module
