Namespace My.Resources

    '厳密に型指定されたリソースクラス (frmHelp の画像)
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("IntraBannin.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bannin_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bannin_32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
