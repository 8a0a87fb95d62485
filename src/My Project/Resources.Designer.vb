Namespace My.Resources

    'Typed access to the strings in Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("HudShift.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property HudShift_start_16_9() As String
            Get
                Return ResourceManager.GetString("HudShift_start_16_9")
            End Get
        End Property

        Friend ReadOnly Property HudShift_start_15_9() As String
            Get
                Return ResourceManager.GetString("HudShift_start_15_9")
            End Get
        End Property

        Friend ReadOnly Property HudShift_start_16_10() As String
            Get
                Return ResourceManager.GetString("HudShift_start_16_10")
            End Get
        End Property

        Friend ReadOnly Property HudShift_start_5_4() As String
            Get
                Return ResourceManager.GetString("HudShift_start_5_4")
            End Get
        End Property

        Friend ReadOnly Property HudShift_start_5_4_cam() As String
            Get
                Return ResourceManager.GetString("HudShift_start_5_4_cam")
            End Get
        End Property

        Friend ReadOnly Property HudShift_tail() As String
            Get
                Return ResourceManager.GetString("HudShift_tail")
            End Get
        End Property
    End Module
End Namespace
