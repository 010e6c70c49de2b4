' Stands in for ole32.dll: CoTaskMemFree as FrmExportHtml calls it, on a handle from Kernel32's Memory.
Public Module Ole32
    Public Sub CoTaskMemFree(ByVal hMem As Integer)
        Kernel32.Memory.Remove(hMem)
    End Sub
End Module
