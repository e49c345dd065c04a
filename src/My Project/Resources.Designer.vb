'------------------------------------------------------------------------------
' 资源模块: 程序的图片与图标。Resources 文件夹中的图是空白占位图,
' 以清单资源嵌入程序集,按名称读取。
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  一个强类型的资源类,用于查找图片与图标。
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private Function F_stream(ByVal name As String) As Global.System.IO.Stream
            Return GetType(Resources).Assembly.GetManifestResourceStream("dortanix." & name)
        End Function

        Friend ReadOnly Property kStart() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(F_stream("kStart.png"))
            End Get
        End Property

        Friend ReadOnly Property logo_ixlalin() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(F_stream("logo_ixlalin.png"))
            End Get
        End Property

        Friend ReadOnly Property ikn5() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ikn5.ico"))
            End Get
        End Property

        Friend ReadOnly Property ik155() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ik155.ico"))
            End Get
        End Property

        Friend ReadOnly Property ikshanghai() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ikshanghai.ico"))
            End Get
        End Property

        Friend ReadOnly Property igd115() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("igd115.ico"))
            End Get
        End Property

        Friend ReadOnly Property ikjs115() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ikjs115.ico"))
            End Get
        End Property

        Friend ReadOnly Property idl() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("idl.ico"))
            End Get
        End Property

        Friend ReadOnly Property ik115() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ik115.ico"))
            End Get
        End Property

        Friend ReadOnly Property ikbj() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ikbj.ico"))
            End Get
        End Property

        Friend ReadOnly Property iktianjin() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("iktianjin.ico"))
            End Get
        End Property

        Friend ReadOnly Property ikhubei() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ikhubei.ico"))
            End Get
        End Property

        Friend ReadOnly Property iksx() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("iksx.ico"))
            End Get
        End Property

        Friend ReadOnly Property ikgx() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ikgx.ico"))
            End Get
        End Property

        Friend ReadOnly Property ikln() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ikln.ico"))
            End Get
        End Property

        Friend ReadOnly Property ihebei() As System.Drawing.Icon
            Get
                Return New System.Drawing.Icon(F_stream("ihebei.ico"))
            End Get
        End Property
    End Module
End Namespace
