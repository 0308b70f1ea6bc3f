' Declares part of Form1's state: private numeric and bitmap fields, public constants and
' ClassDrawMap references grouped by region, and WithEvents controls. The DesignerGenerated
' attribute marks the class for the Windows Forms designer. Because the class is Partial, these
' members are shared with every other Form1 declaration in the project. Nothing here is
' initialised, so each reference field starts as Nothing until some other code assigns it.
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as Nothing, so any code that reads it must assign it first.
    ''' </summary>
    Private memoryImage As Bitmap
    ''' <summary>
    ''' UInt32 holds 0 to 4,294,967,295. With VB's default overflow checking, going below zero
    ''' throws OverflowException instead of wrapping; for example, 0UI - 1UI throws.
    ''' </summary>
    Private data As UInt32
    Private bW As UInt32
    Private rxSize As UInt32
    Private txSize As UInt32
    ''' <summary>
    ''' Byte holds only 0 to 255, and any value outside that range throws under default overflow
    ''' checking.
    ''' </summary>
    Private ftStatus As Byte
    ''' <summary>
    ''' As a Byte, this counter cannot pass 255. Adding 1 to 255 throws OverflowException under
    ''' default checks instead of returning to 0.
    ''' </summary>
    Private ConnectTimerCnt As Byte
    ''' <summary>
    ''' Public, so code outside Form1 can read and change it. It starts at 0.
    ''' </summary>
    Public CalibrateGear As Byte

#Region "IGNITION MAP TABLE:"
    ''' <summary>
    ''' A Public Const is fixed at compile time and is reached as Form1.NrOfIgnControls without an
    ''' instance. Callers compiled against it carry the value inline.
    ''' </summary>
    Public Const NrOfIgnControls As Integer = 15

    ''' <summary>
    ''' Like every ClassDrawMap field below, this starts as Nothing. Calling a member on it before
    ''' assignment raises NullReferenceException.
    ''' </summary>
    Public Ign1Tps3Rpm As ClassDrawMap
    Public Ign1Tps2Rpm As ClassDrawMap
    Public Ign1Tps1Rpm As ClassDrawMap
    Public Ign1Tps3Angle As ClassDrawMap
    Public Ign1Tps2Angle As ClassDrawMap
    Public Ign1Tps1Angle As ClassDrawMap
    Public Ign2Tps3Rpm As ClassDrawMap
    Public Ign2Tps2Rpm As ClassDrawMap
    Public Ign2Tps1Rpm As ClassDrawMap
    Public Ign2Tps3Angle As ClassDrawMap
    Public Ign2Tps2Angle As ClassDrawMap
    Public Ign2Tps1Angle As ClassDrawMap

#End Region


#Region "PV Map"
    Public Const NrOfPvControls As Integer = 8
    Public Pv1Rpm As ClassDrawMap
    Public Pv1Angle As ClassDrawMap
    Public Pv2Rpm As ClassDrawMap
    Public Pv2Angle As ClassDrawMap
#End Region

#Region "PJ Map"
    Public Const NrOfPjControls As Integer = 8
    Public Pj1Tps3Rpm As ClassDrawMap
    Public Pj1Tps3Pw As ClassDrawMap
    Public Pj1Tps2Rpm As ClassDrawMap
    Public Pj1Tps2Pw As ClassDrawMap
    Public Pj1Tps1Rpm As ClassDrawMap
    Public Pj1Tps1Pw As ClassDrawMap
    Public Pj2Tps3Rpm As ClassDrawMap
    Public Pj2Tps3Pw As ClassDrawMap
    Public Pj2Tps2Rpm As ClassDrawMap
    Public Pj2Tps2Pw As ClassDrawMap
    Public Pj2Tps1Rpm As ClassDrawMap
    Public Pj2Tps1Pw As ClassDrawMap

#End Region

#Region "Energy Map"
    Public Const NrOfSparkControls As Integer = 8
    Public SparkRpm As ClassDrawMap
    Public SparkEnergy As ClassDrawMap
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to whichever control the field currently holds.
    ''' Assigning a new control moves those handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents Advance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents StaticAngle As System.Windows.Forms.NumericUpDown
    Friend WithEvents IgnMapSw As System.Windows.Forms.CheckBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents IgnMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents IgnMap3D As System.Windows.Forms.CheckBox
    Friend WithEvents PanelCopyUPDownIgn2 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PanelCopyUPDownIgn1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CopyDownMap1_5to4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CopyMapIgnMap2To1 As System.Windows.Forms.Button
    Friend WithEvents Label384 As System.Windows.Forms.Label
    Friend WithEvents CopyMapIgnMap1To2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CopyMapPVMap2To1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CopyMapPVMap1To2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CopyMapPJMap2To1 As System.Windows.Forms.Button
    Friend WithEvents PanelCopyUpDownPj2 As System.Windows.Forms.Panel
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CopyMapPJMap1To2 As System.Windows.Forms.Button
    Friend WithEvents PanelCopyUpDownPj1 As System.Windows.Forms.Panel
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents ReadProtect As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonIgnitionTest As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
