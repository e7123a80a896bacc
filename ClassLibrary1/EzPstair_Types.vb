''' <summary>
''' The stair dialogs of each type, three-point mode and SFT. They are all EzPstair and differ only
''' in their picture and title.
''' </summary>
Public Class EzPstair_SFT
    Inherits EzPstair

    ''' <summary>
    ''' The base constructor calls InitializeComponent before it sets the picture and the title, so
    ''' the bitmap and text passed here replace whatever the designer gave PictureBox1 and the
    ''' form's Text.
    ''' </summary>
    Public Sub New()
        MyBase.New(My.Resources.ez_pstair_sft, "樓梯參數 - 型式 1 SFT")
    End Sub
End Class

''' <summary>
''' The checkboxes are filled from iEzPstair_3P and bEzPstair_IsSFT when the form loads, not from
''' the class, so the 3P and SFT boxes match this picture only when those settings do.
''' </summary>
Public Class EzPstair_3P
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstair_3p1, "樓梯參數 - 型式 1 3P")
    End Sub
End Class

Public Class EzPstair_3P_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstair_3p_sft, "樓梯參數 - 型式 1 3P SFT")
    End Sub
End Class

''' <summary>
''' Type 2 classes differ from type 1 only in resource and title; ComboBox1 still starts at index
''' iEzPstair_Ptype - 1, whichever class is shown.
''' </summary>
Public Class EzPstair2_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstair2_sft, "樓梯參數 - 型式 2 SFT")
    End Sub
End Class

Public Class EzPstair2_3P
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstair2_3p1, "樓梯參數 - 型式 2 3P")
    End Sub
End Class

Public Class EzPstair2_3P_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstair2_3p_sft, "樓梯參數 - 型式 2 3P SFT")
    End Sub
End Class

Public Class EzPstair2
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstair2, "樓梯參數 - 型式 2")
    End Sub
End Class

Public Class EzPstairT_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairT_sft, "樓梯參數 - T 型 SFT")
    End Sub
End Class

Public Class EzPstairT_3P
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairT_3p, "樓梯參數 - T 型 3P")
    End Sub
End Class

Public Class EzPstairT_3P_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairT_3p_sft, "樓梯參數 - T 型 3P SFT")
    End Sub
End Class

''' <summary>
''' Changing ComboBox1, CheckBox3 or CheckBox4 on any of these dialogs runs the inherited
''' EzPstair_Switch, which stores the fields, sets bEzPstair_SwitchMode and closes the form.
''' </summary>
Public Class EzPstairT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairT, "樓梯參數 - T 型")
    End Sub
End Class

Public Class EzPstairS_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairS_sft, "樓梯參數 - S 型 SFT")
    End Sub
End Class

Public Class EzPstairS_3P
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairS_3p, "樓梯參數 - S 型 3P")
    End Sub
End Class

Public Class EzPstairS_3P_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairS_3p_sft, "樓梯參數 - S 型 3P SFT")
    End Sub
End Class

Public Class EzPstairS
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairS, "樓梯參數 - S 型")
    End Sub
End Class

Public Class EzPstairL_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairL_sft, "樓梯參數 - L 型 SFT")
    End Sub
End Class

Public Class EzPstairL_3P
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairL_3p, "樓梯參數 - L 型 3P")
    End Sub
End Class

Public Class EzPstairL_3P_SFT
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairL_3p_sft, "樓梯參數 - L 型 3P SFT")
    End Sub
End Class

''' <summary>
''' A new stair variant needs only one more subclass like this, with its own resource picture and
''' title, since every field and handler is inherited from EzPstair.
''' </summary>
Public Class EzPstairL
    Inherits EzPstair

    Public Sub New()
        MyBase.New(My.Resources.ez_pstairL, "樓梯參數 - L 型")
    End Sub
End Class
