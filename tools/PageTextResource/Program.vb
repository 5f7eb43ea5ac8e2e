' Turns the page text into a Win32 .res file: resource 101 of type 0xEBB, the block the compiled page reads.
' Usage: PageTextResource <text file> <res file>
Module Program
    Sub Main(args As String())
        Dim data As Byte() = IO.File.ReadAllBytes(args(0))
        Using w As New IO.BinaryWriter(IO.File.Create(args(1)))
            ' Every .res file opens with an empty entry; the page text's entry follows it.
            For Each entry As Integer() In {New Integer() {0, 0, 0}, New Integer() {data.Length, &HEBB, 101}}
                w.Write(entry(0)) : w.Write(32)
                w.Write(&HFFFFUS) : w.Write(CUShort(entry(1)))
                w.Write(&HFFFFUS) : w.Write(CUShort(entry(2)))
                w.Write(0) : w.Write(0) : w.Write(0) : w.Write(0)
            Next
            w.Write(data)
        End Using
    End Sub
End Module
