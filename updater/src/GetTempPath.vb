Imports System.Runtime.InteropServices

Module GetTempPath
    'The GetTempPath API...
    Private Declare Function GetTempPathApi Lib "kernel32" Alias "GetTempPathA" ( _
        ByVal nBufferLength As Integer, _
        <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpBuffer As String) As Integer

    Private Const MAX_PATH As Integer = 260

    'Declares a public function that's easy to use...

    Public Function TempPath() As String
        'Declare a string of null characters...
        Dim strBuff As New String(Chr(0), MAX_PATH)

        'Call the gettemppath api...
        GetTempPathApi(MAX_PATH, strBuff)

        'Remove those pesky un-needed Chr(0)'s...
        TempPath = Replace(strBuff, Chr(0), "")

    End Function


    Sub TmpPath()
        'Show the users temp path...
        MsgBox(TempPath)
    End Sub




End Module
