Namespace My.Resources

    '''<summary>
    '''  The tools that AlnefenRomToolsGUI_Load extracts, read from Resources.resx.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DebugPaste.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ctrtool() As Byte()
            Get
                Return CType(ResourceManager.GetObject("ctrtool"), Byte())
            End Get
        End Property

        Friend ReadOnly Property hactool() As Byte()
            Get
                Return CType(ResourceManager.GetObject("hactool"), Byte())
            End Get
        End Property

        Friend ReadOnly Property makerom() As Byte()
            Get
                Return CType(ResourceManager.GetObject("makerom"), Byte())
            End Get
        End Property
    End Module
End Namespace
