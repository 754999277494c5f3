Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's own strings in Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("CameoGRD8.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property str120() As String
            Get
                Return ResourceManager.GetString("str120")
            End Get
        End Property

        Friend ReadOnly Property str500() As String
            Get
                Return ResourceManager.GetString("str500")
            End Get
        End Property

        Friend ReadOnly Property str700() As String
            Get
                Return ResourceManager.GetString("str700")
            End Get
        End Property

        Friend ReadOnly Property str1405() As String
            Get
                Return ResourceManager.GetString("str1405")
            End Get
        End Property
    End Module
End Namespace
