' Designer half of the main form: it releases the designer's component container on disposal and
' declares public fields for wrapped input controls covering project details, rational method
' inputs, USGS regression inputs and a fall line combo box, plus two Boolean flags.
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLansatixHydroMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose (disposing True), not from a
            ' finalizer; a form with no designer components leaves components as Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still disposes even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'general text box variables for recording error information
    Public ProjectNumber As clsStringTextBox, County As clsStringTextBox, StreamName As clsStringTextBox, ProjectLocation As clsStringTextBox
    Public ChannelSlope As clsDoubleTextBox
    'for rational method
    Public RmTcFactor As clsDoubleTextBox
    Public RmChannelLength As clsDoubleTextBox, RmDrainageArea As clsDoubleTextBox, RmElevationDifference As clsDoubleTextBox, RmRunoffCoefficient As clsDoubleTextBox
    Public Rm2Year5Minute As clsDoubleTextBox, Rm2Year15Minute As clsDoubleTextBox, Rm2Year60Minute As clsDoubleTextBox, Rm100Year5Minute As clsDoubleTextBox, Rm100Year15Minute As clsDoubleTextBox, Rm100Year60Minute As clsDoubleTextBox
    'for USGS regression equations
    Public UsgsDrainageArea As clsDoubleTextBox
#Region "TextBoxes with calculations performed when text entry completed"

    Public FallLineLocation As clsComboBox
#End Region

    ''' <summary>
    ''' Both flags start as False, the default for Boolean fields.
    ''' </summary>
    Public ComputingRationalDischarges As Boolean, ComputingUsgsDischarges As Boolean
End Class
