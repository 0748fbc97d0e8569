Imports System.Runtime.InteropServices
Namespace sample1
''' <summary>
''' Stops before opening any file if registration fails, so no handle is left open on that path.
''' </summary>
Module sample1
    Sub main()
        
        Dim szRegKey As String
        Dim pFile As Integer
        Dim nLen As Integer
        Dim szData As String
        Dim pData As IntPtr
        Dim uRet As Long
        
        'Change "[INSERT CODE]" to your registration code which starts with AAA-
        szRegKey = "[INSERT CODE]"
        ' The return value is ignored. Success is judged by dbfError on the next line, so nothing
        ' may call into the DLL between the two.
        dbfRegister(szRegKey)
        
        If dbfError() Then
            MsgBox("SlamDB could not be registered. Please check your call " & _
                   "to dbfRegister!", MsgBoxStyle.Critical, "sample1")
            Exit Sub
        End If
        
        ' szRegKey is reused here to hold the database file name.
        szRegKey = "sample1.tdb"    'Sample database in current directory
        
        'Open the database file.
        pFile = dbfOpen(szRegKey)
        
        'Add a record to database.
        
        szData = "Record Data"              'Use a string as data
        ' This is an ANSI copy in unmanaged memory, because dbfSetRecord takes a raw pointer
        ' rather than a String.
        pData = Marshal.StringToCoTaskMemAnsi(szData) 'Turn to code string
        ' Len counts characters, which equals the byte count of the ANSI copy only while every
        ' character is a single byte.
        nLen = Len(szData)                            'Get length of data
        'Add/Replace first record with data.
        
        dbfSetRecord(pFile, 0, pData, nLen, uRet)
        Marshal.FreeCoTaskMem(pData)
    
        'Close the database file to clear any locks and close the file.
        dbfClose(pFile)
        
    End Sub

End Module
End Namespace
