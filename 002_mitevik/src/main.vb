' Declares the state of a Windows Forms form marked as designer-generated, along with its
' WithEvents controls, and holds no logic. Every member starts at its .NET default (False, zero,
' Nothing or an empty Point) until something assigns it.
Imports System.Media
Imports System.Management
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class main
    Inherits System.Windows.Forms.Form

#Region "Declare"
    ''' <summary>
    ''' Class-level Dim fields are Private, so only this class can read or set these flags. Both
    ''' start False.
    ''' </summary>
    Dim StartFlg As Boolean
    Dim ItemLock As Boolean

    ''' <summary>
    ''' Short holds only -32768 to 32767. Under Visual Basic's default overflow checking, assigning
    ''' a larger computed size raises an OverflowException instead of wrapping.
    ''' </summary>
    Dim SvGamW As Short
    Dim SvGamH As Short

    Dim MainXX As Short
    Dim MainYY As Short
    Dim MainWidth As Short
    Dim MainHeight As Short

    ''' <summary>
    ''' Byte allows only 0 to 255, so assigning 256 or any negative value fails at run time under
    ''' default checking.
    ''' </summary>
    Dim ChaNo As Byte
    Dim ChaXX As Short
    Dim ChaYY As Short
    Dim ChaZoom As Short
    Dim ChaWW As Short
    Dim ChaHH As Short
    Dim BChaWW As Short
    Dim BChaHH As Short

    Dim ManNo As Byte
    Dim ManXX As Short
    Dim ManYY As Short
    Dim ManWW As Short
    Dim ManHH As Short
    Dim ManZoom As Short
    ''' <summary>
    ''' Holds Nothing until assigned, so reading a property such as Width before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim ManImg As System.Drawing.Image
    Dim BManWW As Short
    Dim BManHH As Short


    Dim TalkNo As Byte
    Dim TalkXX As Short
    Dim TalkYY As Short
    Dim TalkWidth As Short
    Dim TalkHeight As Short
    Dim TalkT As String
    Dim TkMouseDown As Boolean
    ''' <summary>
    ''' Point is a structure, so these fields start at (0,0). Copying one into another field gives
    ''' an independent value, not a shared reference.
    ''' </summary>
    Dim TkMouseDownPosition As Point
    Dim TkMouseDragPosition As Point
    Dim TkMsPt1 As Point
    Dim TkMsPt2 As Point
    Dim KaoMsPt1 As Point
    Dim KaoMsPt2 As Point
    Dim ManMsPt1 As Point

    Dim ChaMsDown As Boolean
    Dim ChaMsPt1 As Point
    Dim RChaXX As Short
    Dim RChaYY As Short
    Dim RPreChaXX As Short
    Dim RPreChaYY As Short

    Dim KaoNo As Byte
    Dim KaoXX As Short
    Dim KaoYY As Short
    Dim KaoWidth As Short
    Dim KaoHeight As Short
    Dim KaoT As String

    ''' <summary>
    ''' Holds Nothing until a Pen is assigned.
    ''' </summary>
    Dim DrPen As System.Drawing.Pen
    Dim Svinfo1 As String
    Dim Svinfo2 As String
    Dim Svinfo3 As String
    Dim Svinfo4 As String
    Dim Svinfo5 As String
    Dim Svinfo6 As String
    Dim ServerStatus As Short

    Dim LRido As Short
    Dim DNido As Short
    Dim stmsg As String

    ''' <summary>
    ''' Single is a floating-point type, unlike the Short fields around it, so it can hold
    ''' fractional values.
    ''' </summary>
    Dim BaseBairitu As Single
    Dim PicWH As Short
    Dim RChaRXX As Short
    Dim RChaLXX As Short
    Dim RChaTYY As Short
    Dim RChaDYY As Short

    ''' <summary>
    ''' These Byte counters stop at 255, and one more increment fails under default checking.
    ''' </summary>
    Dim TalkTMCnt As Byte
    Dim KaoTMCnt As Byte
    Dim ManTMCnt As Byte

    Dim SndVol As Short
    Dim PcSndVol As Short
    Dim PcSndSpeed As Short

    Dim ManHyoFlg As Boolean
    Dim ChaHyoFlg As Boolean
    Dim HaiKeiHyoFlg As Boolean

#End Region

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses. Assigning a
    ''' new control to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OP3 As System.Windows.Forms.RadioButton
    Friend WithEvents OP2 As System.Windows.Forms.RadioButton
    Friend WithEvents OP1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents OP9 As System.Windows.Forms.RadioButton
    Friend WithEvents OP8 As System.Windows.Forms.RadioButton
    Friend WithEvents OP7 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents OP6 As System.Windows.Forms.RadioButton
    Friend WithEvents OP5 As System.Windows.Forms.RadioButton
    Friend WithEvents OP4 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Holds Nothing until a ColorDialog instance is assigned.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents BTX1 As System.Windows.Forms.Button
    Friend WithEvents BTX2 As System.Windows.Forms.Button
    Friend WithEvents BTX3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OX3 As System.Windows.Forms.RadioButton
    Friend WithEvents OX2 As System.Windows.Forms.RadioButton
    Friend WithEvents OX1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents OX6 As System.Windows.Forms.RadioButton
    Friend WithEvents OX5 As System.Windows.Forms.RadioButton
    Friend WithEvents OX4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents OX9 As System.Windows.Forms.RadioButton
    Friend WithEvents OX8 As System.Windows.Forms.RadioButton
    Friend WithEvents OX7 As System.Windows.Forms.RadioButton
    Friend WithEvents BT04 As System.Windows.Forms.Button
    Friend WithEvents BTX4 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
