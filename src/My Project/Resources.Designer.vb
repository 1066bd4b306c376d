Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("iTunesVolumeAdjuster.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property bluecircle16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bluecircle16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property greencircle16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("greencircle16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property itunes_speaker16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("itunes_speaker16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property itunes_speaker48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("itunes_speaker48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property redcircle16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("redcircle16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yellowcircle16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yellowcircle16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
