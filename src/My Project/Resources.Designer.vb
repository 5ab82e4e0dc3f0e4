Namespace My.Resources

    ''' <summary>
    ''' The program's own texts, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("BrisaLor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property hot() As String
            Get
                Return ResourceManager.GetString("hot")
            End Get
        End Property

        Friend ReadOnly Property mylbly() As String
            Get
                Return ResourceManager.GetString("mylbly")
            End Get
        End Property

        Friend ReadOnly Property mylbl2() As String
            Get
                Return ResourceManager.GetString("mylbl2")
            End Get
        End Property

        Friend ReadOnly Property mylbl4() As String
            Get
                Return ResourceManager.GetString("mylbl4")
            End Get
        End Property

        Friend ReadOnly Property mylbl5() As String
            Get
                Return ResourceManager.GetString("mylbl5")
            End Get
        End Property

        Friend ReadOnly Property proxeexml() As String
            Get
                Return ResourceManager.GetString("proxeexml")
            End Get
        End Property

        Friend ReadOnly Property myasc() As String
            Get
                Return ResourceManager.GetString("myasc")
            End Get
        End Property
    End Module

End Namespace
