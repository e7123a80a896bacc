' Declares the controls, state fields and layout constants of a Windows Forms window, with imports
' for the AutoCAD COM interop types. Every control field is declared WithEvents so handler methods
' can attach to it with Handles clauses. The constructor only calls InitializeComponent. Dispose
' frees the component container before passing control to the base form. The four height constants
' pair with the four image row tops, one height for each row count.
Imports System
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.Interop
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Interop.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EzUserLib
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' PictureBox18 through PictureBox50 are 33 picture slots. Because they are WithEvents fields,
    ''' assigning a new control to one unhooks its Handles-bound handlers from the old control and
    ''' hooks them to the new one.
    ''' </summary>
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox33 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox34 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox35 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox36 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox37 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox38 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox39 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox40 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox41 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox43 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox44 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox45 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox46 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox47 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox48 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox49 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox50 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Seven buttons, Button41 through Button47, plus the text boxes, label and combo box below.
    ''' They follow the same WithEvents rule, so replacing one at run time keeps its handlers
    ''' attached.
    ''' </summary>
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    '定义图块库名称
    Private sCatStr(40) As String
    Private bMkBlockError As Boolean

    '定义标记，标示最后点中的是否是二级按钮
    Private bIsExplode As Boolean

    ''' <summary>
    ''' These are instance fields rather than constants, so each form can change them. Pictures use
    ''' LightGray or Gray, and buttons use LightGray normally and Yellow when active.
    ''' </summary>
    Private LPictureColor As Color = Color.LightGray
    Private LPictureColor_Black As Color = Color.Gray
    Private LButtonColor_Normal As Color = Color.LightGray
    Private LButtonColor_Active As Color = Color.Yellow

#Region "窗口尺寸"
    ''' <summary>
    ''' Row tops step by 32 pixels (38, 70, 102), but the last gap is 33 (102 to 135). Each image is
    ''' 72 pixels high.
    ''' </summary>
    Private Const iImage_Top_1Row As Integer = 38
    Private Const iImage_Top_2Row As Integer = 70
    Private Const iImage_Top_3Row As Integer = 102
    Private Const iImage_Top_4Row As Integer = 135
    Private Const iImage_Hight As Integer = 72
    ''' <summary>
    ''' Form heights also step by 32: 470, 502, 534 and 566 for one to four rows. Each extra row
    ''' therefore adds 32 pixels, for example 470 + 32 = 502.
    ''' </summary>
    Private Const iEzUserLibHeigh_4 As Integer = 566
    Private Const iEzUserLibHeigh_3 As Integer = 534
    Private Const iEzUserLibHeigh_2 As Integer = 502
    Private Const iEzUserLibHeigh_1 As Integer = 470
#End Region

    ''' <summary>
    ''' The control fields start as Nothing, so InitializeComponent must run before any handler or
    ''' helper uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call and only if it was created. A
        ' finalizer call passes False and skips it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs last, so the form's own window resources are released after
        ' its components.
        MyBase.Dispose(disposing)
    End Sub

End Class
