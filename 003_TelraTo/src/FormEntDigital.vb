Imports Dalnolix.MTQOnLine.Entity

Public Class FormEntDigital

#Region " Código generado por el Diseñador de Windows Forms "

    ''' <summary>
    ''' Only stores the references; ED is first read in Load.
    ''' </summary>
    Public Sub New(ByVal MTQSrv As MTQServidor, ByVal ED As MEntradaDigital)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        m_MTQSrv = MTQSrv
        m_ED = ED


    End Sub

#End Region

    Dim m_MTQSrv As MTQServidor
    Dim m_ED As MEntradaDigital

    ''' <summary>
    ''' Fills the boxes once when the form loads; a Nothing ED makes Load throw.
    ''' </summary>
    Private Sub FormEntDigital_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        With m_ED

            TB_Nombre.Text = .Nombre
            TB_Verdadero.Text = .TextoVerdadero
            TB_Falso.Text = .TextoFalso

        End With

    End Sub
End Class
