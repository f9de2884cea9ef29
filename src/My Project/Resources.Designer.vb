Namespace My.Resources

    'Stark typisierte Ressourcenklasse zu Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BatterieMonitor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property iconfinder_battery_118845() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("iconfinder_battery_118845"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property iconfinder_battery_caution_118937() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("iconfinder_battery_caution_118937"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property iconfinder_battery_1188451() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iconfinder_battery_1188451"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iconfinder_battery_caution_1189371() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iconfinder_battery_caution_1189371"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
