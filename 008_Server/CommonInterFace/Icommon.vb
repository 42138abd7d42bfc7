''' <summary>
''' What the server publishes and the client calls; both load it from this one assembly.
''' </summary>
Public Interface Icommon
    Function GetValue() As String
    Sub SetValue(ByVal Value As String)
End Interface
