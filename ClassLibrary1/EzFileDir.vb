' Wraps System.IO for existence checks, deletion, copying, directory listing, and reading and
' writing text line by line. Reading and copying test existence first, so a missing source yields
' False, Nothing or an empty list instead of an exception. The readers build their results one
' line at a time, either growing an array with ReDim Preserve or filling a List(Of String). The
' list reader and both writers use Big5, while bgEzFile_ReadFile uses the system default encoding.
' The writers report failures only through a message box.
Option Explicit On
Imports System.IO
Imports System.Text

Module EzFileDir
    '=====================================================================
    Function bgEzFile_DirExist(ByVal sDir As String) As Boolean
        Dim dirInfo As DirectoryInfo
        bgEzFile_DirExist = False
        dirInfo = New DirectoryInfo(sDir)
        ' Exists is False when the path names a file; bgEzFile_FileExist likewise reports False
        ' for a directory.
        If dirInfo.Exists Then
            bgEzFile_DirExist = True
        Else
            bgEzFile_DirExist = False
        End If
        dirInfo = Nothing

    End Function

    Function bgEzFile_FileExist(ByVal sFile As String) As Boolean
        Dim fInfo As FileInfo
        bgEzFile_FileExist = False
        fInfo = New FileInfo(sFile)
        If fInfo.Exists Then
            bgEzFile_FileExist = True
        Else
            bgEzFile_FileExist = False
        End If
        fInfo = Nothing
    End Function
    '============== 切除檔案的副檔名  2014.01.29
    Function sgEzFile_CutFileExtName(sFname As String) As String
        ' Scans backwards from the last character. If a backslash (92) or slash (47) comes before
        ' any dot, the last path part has no extension and the input is returned unchanged;
        ' otherwise the first dot found returns everything before it. For example, C:\a\b.dwg (10
        ' characters) finds the dot at 7 and returns C:\a\b, and C:\a.b\c finds the backslash
        ' first and is returned unchanged.
        Dim i As Integer = 1
        Dim Lens As Integer = Len(sFname)
        Dim sName As String = ""
        For i = Lens To 1 Step -1
            If Asc(Mid(sFname, i, 1)) = 92 Or Asc(Mid(sFname, i, 1)) = 47 Then
                sName = sFname
                ' Setting i to 1 ends the loop because Next then steps it to 0.
                i = 1
            ElseIf Mid(sFname, i, 1) = "." Then
                sName = Mid(sFname, 1, i - 1)
                i = 1
            Else
                ' Collected characters matter only when there is no dot or separator, and then the
                ' whole name is returned; the other branches overwrite sName.
                sName = Mid(sFname, i, 1) & sName
            End If
        Next
        sgEzFile_CutFileExtName = sName
    End Function
    '============== 取得該目錄下的指定副檔名檔案
    Function sgEzFile_FilesOfDir(sDir As String, sExt As String, bInCludePath As Boolean, bInCludeExt As Boolean) As String()
        Dim bAllFile As Boolean
        ' An extension of * or an empty string lists every file and skips the extension test.
        If sExt = "*" Or sExt = "" Then
            bAllFile = True
        End If
        Dim diCurrent As New DirectoryInfo(sDir)
        ' GetFiles returns only the top folder's files and throws if sDir does not exist.
        Dim diarr As FileInfo() = diCurrent.GetFiles()
        Dim diar1 As FileInfo
        Dim iCount As Integer
        ' With no match, the returned array still has its one element, which is Nothing.
        Dim sFiles(0) As String
        Dim sRtnExt As String = ""
        ' The extension is upper-cased and given a leading dot, so dwg, .dwg and .DWG all match a
        ' file whose Extension is .Dwg.
        If Mid(sExt, 1, 1) <> "." Then
            sRtnExt = UCase("." & sExt)
        Else
            sRtnExt = UCase(sExt)
        End If
        iCount = 0
        For Each diar1 In diarr
            If bAllFile = True Then
                iCount += 1
                ReDim Preserve sFiles(iCount - 1)
                If bInCludePath = True Then
                    sFiles(iCount - 1) = diar1.FullName
                Else
                    sFiles(iCount - 1) = diar1.Name
                End If
                If bInCludeExt = False Then
                    ' Removing the extension also works on full paths, since
                    ' sgEzFile_CutFileExtName stops at the last separator.
                    sFiles(iCount - 1) = sgEzFile_CutFileExtName(sFiles(iCount - 1))
                End If
            Else
                If UCase(diar1.Extension) = sRtnExt Then
                    iCount += 1
                    ReDim Preserve sFiles(iCount - 1)
                    If bInCludePath = True Then
                        sFiles(iCount - 1) = diar1.FullName
                    Else
                        sFiles(iCount - 1) = diar1.Name
                    End If
                    If bInCludeExt = False Then
                        sFiles(iCount - 1) = sgEzFile_CutFileExtName(sFiles(iCount - 1))
                    End If
                End If
            End If
        Next
        sgEzFile_FilesOfDir = sFiles
    End Function
    '=============
    Function bgEzFile_DelFile(ByVal sFile As String) As Boolean
        Dim fInfo As FileInfo
        bgEzFile_DelFile = False
        fInfo = New FileInfo(sFile)
        ' A missing file is not an error; nothing is deleted and False is returned.
        If fInfo.Exists Then
            fInfo.Delete()
            bgEzFile_DelFile = True
        End If
    End Function

    Function bgEzFile_ReadFile(ByVal sName As String) As Object
        ' A missing file returns Nothing, and an empty file returns a one-element array holding
        ' Nothing.
        Dim sRtext(0) As String
        bgEzFile_ReadFile = Nothing
        If bgEzFile_FileExist(sName) Then
            Dim file As New FileStream(sName, FileMode.Open, FileAccess.Read)
            If file.CanRead Then
                Dim sr As New StreamReader(file, System.Text.Encoding.Default)
                Dim i As Integer
                ' Disposing the reader also closes the FileStream it wraps.
                Using sr
                    i = -1
                    While sr.Peek <> -1
                        i = i + 1
                        ReDim Preserve sRtext(i)
                        sRtext(i) = sr.ReadLine
                    End While
                    sr.Close()
                    bgEzFile_ReadFile = sRtext
                End Using
            End If
        End If
    End Function
    Function bgEzFile_CopyFile(ByVal sFmName As String, ByVal sToName As String, ByVal bOverRide As Boolean) As Boolean
        Dim fInfo As FileInfo
        bgEzFile_CopyFile = False
        If bgEzFile_FileExist(sFmName) Then
            ' A bare target such as b.txt has no folder part, which Directory.Exists rejects, so
            ' the copy is refused.
            Dim spath1 As String = System.IO.Path.GetDirectoryName(sToName)
            If Directory.Exists(spath1) Then
                fInfo = New FileInfo(sFmName)
                ' With bOverRide False, CopyTo throws if sToName already exists, and the exception
                ' is not caught here.
                fInfo.CopyTo(sToName, bOverRide)
                fInfo = Nothing
                bgEzFile_CopyFile = True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Function bgEzFile_ReadTxtFile(ByVal sFname As String) As List(Of String)
        Dim readStr As New List(Of String)
        Dim llTxt As FileInfo
        llTxt = New FileInfo(sFname)
        ' A missing file gives an empty list rather than Nothing.
        If llTxt.Exists = True Then
            Dim mReader As New StreamReader(sFname, System.Text.Encoding.GetEncoding("BIG5"))
            ' Reading continues until Peek returns -1, so every line, empty ones included, is
            ' added.
            While mReader.Peek >= 0
                readStr.Add(mReader.ReadLine())
            End While
            mReader.Close()
        End If
        bgEzFile_ReadTxtFile = readStr
    End Function

    Sub bgEzFile_WriteTxtFile(ByVal sFname As String, ByVal Lst As List(Of String))
        Try
            ' False replaces any existing file. Any error, such as a missing folder, ends in the
            ' message box and the Sub returns normally.
            Dim mWriter2 As New StreamWriter(sFname, False, System.Text.Encoding.GetEncoding("Big5"))
            For Each str As String In Lst
                mWriter2.WriteLine(str)
            Next
            mWriter2.Flush()
            mWriter2.Close()
        Catch ex As Exception
            MsgBox(sFname & " 路徑無法製作檔案 !!")
        End Try
    End Sub
    Sub bgEzFile_AppendTxtFile(ByVal sFname As String, ByVal Lst As List(Of String))
        Try
            ' True appends, creating the file if it is absent; errors are handled as in
            ' bgEzFile_WriteTxtFile.
            Dim myWriter As New StreamWriter(sFname, True, System.Text.Encoding.GetEncoding("Big5"))
            For Each str As String In Lst
                myWriter.WriteLine(str)
            Next
            myWriter.Flush()
            myWriter.Close()
        Catch ex As Exception
            MsgBox(sFname & " 路徑無法製作檔案 !!")
        End Try
    End Sub
End Module
