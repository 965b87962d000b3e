' Declares the constructor, disposal logic and event-bound control fields for one part of the
' partial Form1 window class, whose constructor builds the base Form before calling
' InitializeComponent.
Option Strict On
Option Explicit On 
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Resources

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The base Form is built first so that InitializeComponent works on a fully constructed
    ''' window.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' When disposing is False, as on the finalizer path, managed objects are left untouched; the
    ''' Nothing check covers a form whose components container was never created.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the Form always releases its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub


    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these buttons and menu items;
    ''' assigning a new object to a field moves those handlers to the new object, and setting it to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents btnAngle As FlatButton
    Friend WithEvents Sep8 As System.Windows.Forms.MenuItem
    Friend WithEvents btnAngularVelocity As FlatButton
    Friend WithEvents btnArea As FlatButton
    Friend WithEvents btnCapacitance As FlatButton
    Friend WithEvents Sep7 As System.Windows.Forms.MenuItem
    Friend WithEvents btnCharge As FlatButton
    Friend WithEvents btnCurrent As FlatButton
    Friend WithEvents btnDensity As FlatButton
    Friend WithEvents CmnuMSIPrefixes As System.Windows.Forms.MenuItem
    Friend WithEvents btnEnergy As FlatButton
    Friend WithEvents btnFlowMass As FlatButton
    Friend WithEvents btnFlowMolar As FlatButton
    Friend WithEvents btnFlowVolume As FlatButton
    Friend WithEvents Sep6 As System.Windows.Forms.MenuItem
    Friend WithEvents btnFrequency As FlatButton
    Friend WithEvents btnLinear As FlatButton
    Friend WithEvents btnIlluminance As FlatButton
    Friend WithEvents CmnuSIPrefixes As System.Windows.Forms.MenuItem
    Friend WithEvents btnInductance As FlatButton
    Friend WithEvents btnLuminance As FlatButton
    Friend WithEvents btnMass As FlatButton
    Friend WithEvents CmnuMDec2Frac As System.Windows.Forms.MenuItem
    Friend WithEvents btnTemperature As FlatButton
    Friend WithEvents btnTime As FlatButton
    Friend WithEvents btnPressure As FlatButton
    Friend WithEvents btnPower As FlatButton
    Friend WithEvents CmnuMPICalc As System.Windows.Forms.MenuItem
    Friend WithEvents btnPermeability As FlatButton
    Friend WithEvents btnTorque As FlatButton
    Friend WithEvents btnVolume As FlatButton
    Friend WithEvents CmnuMWinCalc As System.Windows.Forms.MenuItem
    Friend WithEvents btnVelocity As FlatButton
    Friend WithEvents btnTelecommunications As FlatButton
    Friend WithEvents btnViscosityKinematic As FlatButton
    Friend WithEvents CmnuCalcs As System.Windows.Forms.MenuItem
    Friend WithEvents Sep9 As System.Windows.Forms.MenuItem
    Friend WithEvents CmnuEquivalents As System.Windows.Forms.MenuItem
    Friend WithEvents CmnuMEquivalents As System.Windows.Forms.MenuItem
#End Region

End Class
