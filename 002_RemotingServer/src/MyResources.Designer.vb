Option Strict On
Option Explicit On


Friend NotInheritable Class MyResources

    Private Shared _resMgr As Global.System.Resources.ResourceManager

    Private Sub New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resMgr, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(GetType(MyResources))
                _resMgr = temp
            End If
            Return _resMgr
        End Get
    End Property
End Class
