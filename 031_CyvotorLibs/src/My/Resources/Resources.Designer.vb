Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Cyvotor.Libs.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property Access() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Access", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Add", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Back", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Del() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Del", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Drop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Drop", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Excel", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Female() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Female", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property First() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("First", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Home() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Home", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Info() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Info", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Last() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Last", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo_Cam_Do() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Logo_Cam_Do", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Male() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Male", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Next1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Next1", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Notes2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Notes2", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Ok", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Previous() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Previous", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Print2", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Question2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Question2", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Save", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Search", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stop1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Stop1", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Up", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UserGroup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("UserGroup", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Warning", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = CType(ResourceManager.GetObject("Yes", resourceCulture), Object)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
