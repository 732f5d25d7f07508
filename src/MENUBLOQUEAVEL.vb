''' <summary>
''' Tells whether a menu tag belongs to a fixed list of menus that must never be locked.
''' </summary>
Public Class MenuBloqueavel

    Public Shared Function NaoBloquear(ByVal iTag As Integer) As Boolean
        Dim arrMenuNaoBloqueavel() As Integer = {10000, 10800, _
                                                10850, 10900, _
                                                90000, 90100, _
                                                90200, 90300, _
                                                90900}
        '---------- --------- -------- --------- ---------
        Return (System.Array.IndexOf(Of Integer)(arrMenuNaoBloqueavel, iTag) > -1)
    End Function
End Class
