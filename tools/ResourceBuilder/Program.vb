' Build tool: wraps a page's .aspx, byte for byte, as the Win32 string resource (type 0xEBB, id 101)
' that the page's compiled class reads, in a .res file for the compiler's Win32Resource.

Module Program

    Sub Main(args As String())
        Dim page As Byte() = File.ReadAllBytes(args(0))
        Using writer As New BinaryWriter(File.Create(args(1)))
            WriteEntryHeader(writer, 0, 0, 0, 0)
            WriteEntryHeader(writer, page.Length, &HEBB, 101, &H30)
            writer.Write(page)
        End Using
    End Sub

    Private Sub WriteEntryHeader(writer As BinaryWriter, dataSize As Integer, type As UShort, name As UShort, memoryFlags As UShort)
        writer.Write(dataSize)
        writer.Write(32)
        writer.Write(&HFFFFUS)
        writer.Write(type)
        writer.Write(&HFFFFUS)
        writer.Write(name)
        writer.Write(0) ' DataVersion
        writer.Write(memoryFlags)
        writer.Write(0US) ' LanguageId
        writer.Write(0) ' Version
        writer.Write(0) ' Characteristics
    End Sub

End Module
