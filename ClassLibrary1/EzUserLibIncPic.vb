' Shows the preview picture of the library item the user last clicked when this form opens, and
' releases it when the form closes. The file name comes from shared module state: the current
' category, the current page and the clicked item, with 50 items per page.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Public Class EzUserLibIncPic
    Private Sub EzUserLibIncPic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call DispImage()
    End Sub
    Private Sub DispImage()
        Dim sPath As String
        Dim sFileName As String
        If igEzUserLibCurCatNum < 10 Then
            sPath = sgEzUserLibPath & "\usrlib0" & igEzUserLibCurCatNum & "\ezu0" & igEzUserLibCurCatNum & "-"
        Else
            sPath = sgEzUserLibPath & "\usrlib" & igEzUserLibCurCatNum & "\ezu" & igEzUserLibCurCatNum & "-"
        End If
        ' For example, page 2 and item 3 give (2-1)*50+3 = 53, so the file is "ezu07-53.wmf". If
        ' the file does not exist, the box stays empty.
        sFileName = EzUtl_ChkFileBackSlash(sPath & (igEzUserLibCurPage - 1) * 50 + igEzUserLibImage_Click_Now & ".wmf")

        If bgEzFile_FileExist(sFileName) = True Then
            Me.PictureBox1.Image = System.Drawing.Image.FromFile(sFileName)
        End If
    End Sub

    Private Sub EzUserLibIncPic_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing the picture closes its file, so that a later export can replace it.
        If Me.PictureBox1.Image IsNot Nothing Then Me.PictureBox1.Image.Dispose()
    End Sub
End Class
