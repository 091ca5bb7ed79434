' Persists four zoom levels (servers, plant, group, machine) in TelraTo.ini. ViewService exposes
' them through Shared methods that each forward to one ViewData instance, which maps every value
' to its own key and passes a fallback number when reading.
Imports System

Imports TelraTo.DB

Public Class ViewService
  ''' <summary>
  ''' Being Shared, this one ViewData and its IniData are created once for the class and used by all
  ''' callers, so no ViewService instance is ever needed.
  ''' </summary>
  Shared m_ViewData As ViewData = New ViewData()

  'Servidores
  Public Shared Function GetZoomServidores() As Single
    Return m_ViewData.GetZoomServidores()
  End Function
  Public Shared Sub SetZoomServidores(ByVal Value As Single)
    m_ViewData.SetZoomServidores(Value)
  End Sub
  'Planta
  Public Shared Function GetZoomPlanta() As Single
    Return m_ViewData.GetZoomPlanta()
  End Function
  Public Shared Sub SetZoomPlanta(ByVal Value As Single)
    m_ViewData.SetZoomPlanta(Value)
  End Sub
  'Grupo
  Public Shared Function GetZoomGrupo() As Single
    Return m_ViewData.GetZoomGrupo()
  End Function
  Public Shared Sub SetZoomGrupo(ByVal Value As Single)
    m_ViewData.SetZoomGrupo(Value)
  End Sub
  'Maquina
  Public Shared Function GetZoomMaquina() As Single
    Return m_ViewData.GetZoomMaquina()
  End Function
  Public Shared Sub SetZoomMaquina(ByVal Value As Single)
    m_ViewData.SetZoomMaquina(Value)
  End Sub

End Class

Public Class ViewData
  ''' <summary>
  ''' Every zoom setting lives in section VISTA of TelraTo.ini, under the key names used below.
  ''' </summary>
  Dim Ini As IniData = New IniData("TelraTo.ini", "VISTA")
  'Servidores
  Public Function GetZoomServidores() As Single
    ' Servidores and Planta pass 2 as the fallback, while Grupo and Maquina pass 1.
    Return Ini.GetSingleValue("ZoomServidores", 2)
  End Function
  Public Sub SetZoomServidores(ByVal Value As Single)
    Ini.SaveProp("ZoomServidores", Value)
  End Sub
  'Planta
  Public Function GetZoomPlanta() As Single
    Return Ini.GetSingleValue("ZoomPlanta", 2)
  End Function
  Public Sub SetZoomPlanta(ByVal Value As Single)
    Ini.SaveProp("ZoomPlanta", Value)
  End Sub
  'Grupo
  Public Function GetZoomGrupo() As Single
    Return Ini.GetSingleValue("ZoomGrupo", 1)
  End Function
  Public Sub SetZoomGrupo(ByVal Value As Single)
    Ini.SaveProp("ZoomGrupo", Value)
  End Sub
  'Maquina
  Public Function GetZoomMaquina() As Single
    Return Ini.GetSingleValue("ZoomMaquina", 1)
  End Function
  Public Sub SetZoomMaquina(ByVal Value As Single)
    ' Each setter writes under the same key its getter reads, so renaming a key on one side alone
    ' breaks the pairing.
    Ini.SaveProp("ZoomMaquina", Value)
  End Sub
End Class
