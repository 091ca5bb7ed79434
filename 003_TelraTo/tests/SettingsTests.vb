Imports TelraTo

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>TelraTo.ini, beside the program, as the settings services use it.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub ServerListIsSavedAndReadBack()
        Dim S As New Servidor
        S.Nombre = "Planta Norte"
        S.Detalle = "Sala de turbinas"
        S.HostName = "localhost"
        S.HostPort = 2501
        S.Usuario = "operador"
        S.Password = "clave"
        S.GrupoInicialEnable = True
        S.GrupoInicialNombre = "Turbinas"
        ServidorService.Servidores.Add(S)
        ServidorService.SaveServidores()

        Dim Data As New ServidorData
        Assert.Equal(ServidorService.Servidores.Count, Data.GetCantidadDeServidores())
        Dim Leido As Servidor = Data.GetServidor(ServidorService.Servidores.Count - 1)
        Assert.Equal("Planta Norte", Leido.Nombre)
        Assert.Equal("Sala de turbinas", Leido.Detalle)
        Assert.Equal(2501, Leido.HostPort)
        Assert.Equal("operador", Leido.Usuario)
        Assert.Equal("clave", Leido.Password)
        Assert.True(Leido.GrupoInicialEnable)
        Assert.Equal("Turbinas", Leido.GrupoInicialNombre)
        Assert.False(Leido.MaquinaInicialEnable)
    End Sub

    <Fact>
    Public Sub PreferenceIsSavedAndReadBack()
        ConfigService.SetCantidadAlarmas(7)
        Assert.Equal(7, New ConfigData().GetCantidadAlarmas())
        ConfigService.SetCantidadAlarmas(3)
        Assert.Equal(3, ConfigService.GetCantidadAlarmas())
    End Sub

End Class
