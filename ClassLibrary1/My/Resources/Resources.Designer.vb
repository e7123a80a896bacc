Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ClassLibrary1.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property ez_pstair_3p_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstair_3p_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstair_3p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstair_3p1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstair_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstair_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstair1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstair1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstair2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstair2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstair2_3p_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstair2_3p_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstair2_3p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstair2_3p1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstair2_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstair2_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairL_3p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairL_3p", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairL_3p_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairL_3p_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairL_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairL_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairS_3p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairS_3p", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairS_3p_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairS_3p_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairS_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairS_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairT_3p() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairT_3p", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairT_3p_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairT_3p_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ez_pstairT_sft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ez_pstairT_sft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
