' Reads and writes per-machine trend settings in TelraTo.ini. TrendService builds its own
' TrendData, binds it to one server/machine section, and forwards every count and variable call to
' it unchanged.
Imports System

Imports TelraTo.DB

Public Class TrendService
  Dim m_TrendData As TrendData
  Public Sub New(ByVal Servidor As String, ByVal Maquina As String)
    m_TrendData = New TrendData
    ' The section is chosen here, before any Get or Set call, so every later key in this object
    ' lands in that machine's section.
    m_TrendData.SetMaquina(Servidor, Maquina)
  End Sub
  'Cantidad de Variables
  Public Function GetCantDeVariables() As Integer
    Return m_TrendData.GetCantDeVariables()
  End Function
  Public Sub SetCantDeVariables(ByVal Value As Integer)
    m_TrendData.SetCantDeVariables(Value)
  End Sub
  'Variable
  Public Function GetVariable(ByVal Index As Integer) As String
    Return m_TrendData.GetVariable(Index)
  End Function
  Public Sub SetVariable(ByVal Index As Integer, ByVal Value As String)
    m_TrendData.SetVariable(Index, Value)
  End Sub

End Class


Public Class TrendData
  Dim Ini As IniData = New IniData("TelraTo.ini")

  'Seccion
  Public Sub SetMaquina(ByVal Servidor As String, ByVal Maquina As String)
    ' Servidor "S1" and Maquina "M2" give section TREND-S1-M2, so each server/machine pair keeps
    ' separate settings.
    Ini.Seccion = "TREND-" + Servidor + "-" + Maquina
  End Sub
  'Cantidad de Variables
  Public Function GetCantDeVariables() As Integer
    Return Ini.GetIntValue("Cantidad", 0)
  End Function
  Public Sub SetCantDeVariables(ByVal Value As Integer)
    Ini.SaveProp("Cantidad", Value)
  End Sub
  'Variable
  Public Function GetVariable(ByVal Index As Integer) As String
    ' The key appends the index, so Index 3 reads Variable3; SetVariable builds the same key for
    ' writing.
    Return Ini.GetStringValue("Variable" + Index.ToString(), "")
  End Function
  Public Sub SetVariable(ByVal Index As Integer, ByVal Value As String)
    Ini.SaveProp("Variable" + Index.ToString(), Value)
  End Sub

End Class
