Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The project's resources (My Project\Resources.resx).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("CYVABEX.RMPLibrary.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property RMP_Main_ICO() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("RMP_Main_ICO"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property RMP3_Splash() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RMP3_Splash"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
