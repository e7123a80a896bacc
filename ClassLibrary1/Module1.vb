''' <summary>
''' Holds program-wide state shared with the helper modules: the COM application and drawing handles
''' used by EzUtility's prompts and lookups, decimal settings, path names and the tolerance
''' constants. It also has a random-number helper and a path normalizer.
''' </summary>
Module Module1
    Public AcadApp As Autodesk.AutoCAD.Interop.AcadApplication
    Public Thisdrawing As Autodesk.AutoCAD.Interop.AcadDocument
    Public sCarAdd(0 To 10) As String
    Public iCarNum As Integer


    Public iGSumDec As Integer = 2 '整体汇总数量小数位数，只能2或者3
    Public iGDimDec As Integer = 1 '标注小数位数
    Public Const dgEzMtoChai As Double = 10.89
    Public sEzApr As String       ' 主APR名字
    Public sEzLocalPath As String ' 主APR 路径
    Public sEzAprU As String      ' 主APR 路径加上名字做开启用
    Public sgEzDataBasePath As String ' 库图路径
    Public bgEzAuthIsPass As Boolean ' 是否启用
    ' 精度0.0000000001
    Public Const Ez_Zero As Double = 0.0000000001
    ''' <summary>
    ''' Threshold below which EzUtility's distances are returned as 0.
    ''' </summary>
    Public Const dgEz_Zero As Double = 0.0000000001
#Region "随机函数"

#End Region

    Public Function EzSpace_GetRnd() As Single
        ' The generator is reseeded from the timer on every call, then a value in [0,1) is
        ' returned.
        Randomize()
        Return Rnd()
    End Function
    Public Function EzUtl_ChkFileBackSlash(ByVal s1 As String) As String
        Dim i As Integer
        Dim s As String = ""
        Dim b1 As Boolean = False
        ' Each run of backslashes becomes a single forward slash, so "C:\\a\b" becomes "C:/a/b".
        For i = 1 To Len(s1)
            If Mid(s1, i, 1) = "\" Then
                If b1 = True Then
                    ' 不变
                Else
                    s = s + "/"
                    b1 = True
                End If
            Else
                s = s + Mid(s1, i, 1)
                b1 = False
            End If
        Next
        Return s
     End Function
#Region "函数单号"
#End Region


End Module
