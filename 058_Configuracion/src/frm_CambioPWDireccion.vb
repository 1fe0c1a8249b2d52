' Declares the fields of one part of a partial Windows Forms class: two OleDb connections, helper
' objects of types such as RedimensionarNet, ColorearNet, IdiomasNet and ConexionNet, several
' String and Double fields, a Shared self-typed reference, and the designer's buttons and custom
' controls. Nothing here assigns or reads these fields, so any required order of setting them
' lives in the other parts of the class.
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_CambioPWDireccion
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    Private _dbConnection As OleDb.OleDbConnection                            'Base de datos general.
    Private _connectionAuxiliary As OleDb.OleDbConnection                     'Base de datos datos
    Private _resizer As RedimensionarNet
    Private _colorer As ColorearNet
    Private _diskNumber As String
    Private _newPassword As String
    Private _originalWidth As Double
    Private _originalHeight As Double
    Private _confirmPassword As String
    Private _machineKey As String
    Private _languageCode As String
    Private _languages As IdiomasNet
    ''' <summary>
    ''' Because it is Shared, one reference is seen by every instance of this form rather than each
    ''' form holding its own.
    ''' </summary>
    Private Shared _instance As frm_CambioPWDireccion

#End Region

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in any part of this partial class attach to these buttons' events
    ''' through Handles clauses, and Friend makes the buttons reachable from anywhere in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents bt_8 As Button
    Friend WithEvents bt_9 As Button
    Friend WithEvents bt_6 As Button
    Friend WithEvents bt_5 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents ActionButtonFour As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents ActionButtonOne As Button
    Friend WithEvents ActionButtonTwo As Button
    Friend WithEvents ActionButtonThree As Button
    Friend WithEvents ActionButtonSevenAlt As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents ActionButtonZero As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents ActionButtonCe As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    ''' <summary>
    ''' These types are written with their namespace, so the names before the dot are the namespaces
    ''' that hold them.
    ''' </summary>
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda

    Private _connection As ConexionNet
    ''' <summary>
    ''' A single field, so it can point to at most one TextBox at a time.
    ''' </summary>
    Private _activeTextBox As TextBox

End Class
