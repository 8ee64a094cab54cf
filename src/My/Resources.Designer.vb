Option Strict On
Option Explicit On

Namespace My.Resources

    'Generated from Resources.resx: a strongly-typed module for looking up its images.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TaskDoctor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Task16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Task16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Task161() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Task161", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Edit16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StatusFlagGreen16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StatusFlagGreen16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_Down__Arrow__Yellow16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Move_Down__Arrow__Yellow16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_Up__Arrow__Orange16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Move_Up__Arrow__Orange16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OK16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OK16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StatusFlagBlue16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StatusFlagBlue16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StatusFlagBlueRun32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StatusFlagBlueRun32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit__Pencil_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Edit__Pencil_16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Connected16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Connected16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Information16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Information16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Portfolio256() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Portfolio256", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fb32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fb32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property t32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("t32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
