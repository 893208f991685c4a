Imports System.IO

''' <summary>
''' PackResource source.txt output.res: writes the text as the one entry of a Win32 .res file,
''' type 0xEBB and ID 101, where the ASP.NET runtime reads a compiled page's literal markup.
''' </summary>
Module Program

    Sub Main(ByVal args() As String)
        Dim data As Byte() = File.ReadAllBytes(args(0))
        Using w As New BinaryWriter(File.Create(args(1)))
            ' A .res file opens with an empty entry; each entry is a 32-byte header, then its data.
            WriteHeader(w, 0, 0, 0)
            WriteHeader(w, data.Length, &HEBB, 101)
            w.Write(data)
            w.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
        End Using
    End Sub

    Private Sub WriteHeader(ByVal w As BinaryWriter, ByVal dataSize As Integer, ByVal type As Integer, ByVal id As Integer)
        w.Write(dataSize)
        w.Write(32)
        w.Write(CUShort(&HFFFF))
        w.Write(CUShort(type))
        w.Write(CUShort(&HFFFF))
        w.Write(CUShort(id))
        w.Write(0)              ' DataVersion
        w.Write(CUShort(&H30))  ' MemoryFlags
        w.Write(CUShort(0))     ' LanguageId
        w.Write(0)              ' Version
        w.Write(0)              ' Characteristics
    End Sub

End Module
