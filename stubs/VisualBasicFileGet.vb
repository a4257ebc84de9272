' Stand-in for one member of Visual Basic's runtime (Microsoft.VisualBasic.FileSystem.FileGet,
' the overload that reads a structure record from a file opened in Random mode). Under Mono it
' throws EndOfStreamException when the file ends inside the record, where Visual Basic reads the
' bytes that are there; formSave's ShowLoadXY reads record 1 of every file it loads to look at
' its first character. This reads the record from the runtime's own open file (file numbers
' belong to the calling assembly), the missing bytes left zero, and fills the fields in their
' declared order. Everything else is the runtime's own. Lying in the program's namespace, it is
' found before the imported runtime module.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices

Namespace unscanit_7

    Public Module VisualBasicFileGet

        <MethodImpl(MethodImplOptions.NoInlining)>
        Public Sub FileGet(ByVal FileNumber As Integer, ByRef Value As ValueType, Optional ByVal RecordNumber As Long = -1)
            Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            Dim oFile As Object = GetType(FileSystem).GetMethod("GetStream", BindingFlags.Static Or BindingFlags.NonPublic, Nothing, {GetType(Assembly), GetType(Integer)}, Nothing).Invoke(Nothing, {Assembly.GetCallingAssembly(), FileNumber})
            Dim t As Type = oFile.GetType()
            Do While t.GetField("m_file", Flags) Is Nothing
                t = t.BaseType
            Loop
            Dim streamFile As FileStream = CType(t.GetField("m_file", Flags).GetValue(oFile), FileStream)

            Dim iRecordLength As Integer = Len(Value)
            Dim btRecord(iRecordLength + 7) As Byte
            If RecordNumber > 0 Then streamFile.Position = (RecordNumber - 1) * iRecordLength
            Dim iRead As Integer = 0
            Do
                Dim iGot As Integer = streamFile.Read(btRecord, iRead, iRecordLength - iRead)
                If iGot = 0 Then Exit Do
                iRead += iGot
            Loop While iRead < iRecordLength

            Dim iAt As Integer = 0
            For Each fi As FieldInfo In Value.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                If fi.FieldType Is GetType(String) Then
                    Dim iLength As Integer = CType(fi.GetCustomAttributes(GetType(VBFixedStringAttribute), False)(0), VBFixedStringAttribute).Length
                    fi.SetValue(Value, System.Text.Encoding.GetEncoding(1252).GetString(btRecord, iAt, iLength))
                    iAt += iLength
                ElseIf fi.FieldType Is GetType(Short) Then
                    fi.SetValue(Value, BitConverter.ToInt16(btRecord, iAt))
                    iAt += 2
                ElseIf fi.FieldType Is GetType(Single) Then
                    fi.SetValue(Value, BitConverter.ToSingle(btRecord, iAt))
                    iAt += 4
                End If
            Next
        End Sub

    End Module

End Namespace
