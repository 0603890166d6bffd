Namespace Quick_BSM_Editor_GUI
''' <summary>
''' Asks for the byte index the hex editor goes to. The index can run from 0 to the last byte.
''' </summary>
Public Class FormGoTO

    Public Sub SetMaxByteIndex(ByVal length As Long)
        ByteIndexBox.Maximum = Math.Max(0, length - 1)
    End Sub

    Public Sub SetDefaultValue(ByVal index As Long)
        ByteIndexBox.Value = Math.Min(index, ByteIndexBox.Maximum)
    End Sub

    Public Function GetByteIndex() As Long
        Return CLng(Helpers.SharedHelpers.TypedValue(ByteIndexBox))
    End Function
End Class
End Namespace
