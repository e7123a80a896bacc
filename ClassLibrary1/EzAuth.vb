Module EzAuth
    Public sgEzCadAuth_AppPath As String     ' 主程式路徑, set from ez.ini by EzIni_Start
End Module
