Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The lab's entry settings: whether a work list number and a sample number are asked for ("Y"/"N").</summary>
    Public Class LABParameterSettingDTO
        Public Property WorkListRequired As String
        Public Property SCRequired As String
    End Class
End Namespace
