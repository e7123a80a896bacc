''' <summary>Loading the plug-in reads ez.ini from the first support folder that has one.</summary>
Public Class EzIniTests
    ''' <summary>
    ''' Each call makes a new folder under the temp path and writes ez.ini only when lines are
    ''' given, so Folder() with no lines gives a support folder without one.
    ''' </summary>
    Private Shared Function Folder(ParamArray sLines() As String) As String
        Dim sDir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sDir)
        If sLines.Length > 0 Then File.WriteAllLines(Path.Combine(sDir, "ez.ini"), sLines)
        Return sDir
    End Function

    <Fact>
    Public Sub SettingsOfTheFirstFolderWithEzIniReachTheFields()
        Dim sEmpty = Folder()
        Dim sFirst = Folder("# Ez", "network=0", "networkpath=\\srv\ez", "localpath=C:\ez", "userlibpath=D:\lib",
                            "EZDATABASE_PATH=D:\db", "userlibtotcatnum=12.7", "ezuserlib_layctr=1", "ezuserlib_laymod=2",
                            "ezuserlib_inssca=3", "ezuserlib_03lay=DOOR", "ezuserlib_40lay=TREE")
        Dim sLater = Folder("userlibpath=E:\other")
        ' The ACAD entries are searched in order, passing over the empty entry and the folder with
        ' no ez.ini, and the search stops at sFirst, so the userlibpath in sLater is never used.
        Environment.SetEnvironmentVariable("ACAD", sEmpty & ";;" & sFirst & ";" & sLater)
        Host.Load(GetType(EzCommands).Assembly.Location)

        Assert.Equal("C:\ez", sEzApr)
        Assert.Equal("C:\ez", sEzAprU)
        Assert.Equal("C:\ez", EzAuth.sgEzCadAuth_AppPath)
        Assert.Equal("D:\lib", sgEzUserLibPath)
        Assert.Equal("D:\db", sgEzDataBasePath)
        ' 12.7 is rounded to 13, a layer mode of 2 reads as False, and the two-digit key numbers
        ' 03 and 40 give the default-layer indexes.
        Assert.Equal(13, igEzUserLibTotCatNum)
        Assert.True(bgEzUserLibInsLayCtr)
        Assert.False(bgEzUserLibInsLayMod)
        Assert.Equal(3, igEzUserLibInsSca)
        Assert.Equal("DOOR", sgEzUserLibInsLayer_Default(3))
        Assert.Equal("TREE", sgEzUserLibInsLayer_Default(40))
    End Sub

    <Fact>
    Public Sub NetworkTakesTheNetworkPathWhileLocalPathStillGivesTheOpenPath()
        LoadWithIni("network=1", "networkpath=\\srv\ez", "localpath=C:\ez")
        Assert.Equal("\\srv\ez", sEzApr)
        Assert.Equal("\\srv\ez", EzAuth.sgEzCadAuth_AppPath)
        Assert.Equal("C:\ez", sEzAprU)
    End Sub

    <Theory>
    <InlineData("55", 40)>
    <InlineData("-3", 0)>
    Public Sub CategoryCountIsClampedToForty(ByVal sCount As String, ByVal iExpected As Integer)
        LoadWithIni("userlibtotcatnum=" & sCount)
        Assert.Equal(iExpected, igEzUserLibTotCatNum)
    End Sub
End Class
