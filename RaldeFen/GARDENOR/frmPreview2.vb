' A Windows Forms preview window whose client area is filled by an HTML panel, together with
' helpers that turn numeric machine codes into readable text. Each Process function takes the code
' as a string, converts it to an integer and looks it up in a Select Case table. Codes with no
' entry return an UNKNOWN marker that names the code, while some known codes map to an empty
' string. The padding helpers, the bit test and the addText overloads build display strings, and
' one addText overload appends lines to the PrnText list kept on the form. Public fields hold file
' names, a comment, a type and a language string, plus flags that all start as False.
#Region "Imports"

Option Explicit On
Option Strict On
Imports System
Imports System.Xml
Imports System.Drawing


#End Region


Namespace GARDENOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPreview2
    Inherits System.Windows.Forms.Form

    Public OrgFilename As String
    Public Filename As String
    Public FileComment As String
    Public ShownFilename As String
    Public MazakType As String
    Public PreviewLanguage As String
    Public Inch As Boolean = False
    Private cLangRes As New cLanguage.CLanguage
    Public Binary As Boolean = False
    Public Chop As Boolean = False
    Public bInPrg As Boolean = False
    ''' <summary>
    ''' Accumulates message lines in call order; the addText overload that takes a Boolean appends
    ''' to it without escaping or formatting.
    ''' </summary>
    Private PrnText As New List(Of String)


    ''' <summary>
    ''' InitializeComponent creates HtmlPanel1 and adds it to Controls, so it must run before any
    ''' code touches the panel.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub


    Private Sub frmPreview2_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

#Region "Text Handling functions"
    ''' <summary>
    ''' Builds MyString followed by the number, then left-pads the whole with zeros; for example
    ''' AddToNumber 7, MyString "A" and FieldLength 4 give "A7" and then "00A7". The Process
    ''' functions call it with FieldLength 0, which reduces it to a plain number-to-text conversion.
    ''' </summary>
    Private Function PadLeftZero(ByVal AddToNumber As Integer, ByVal MyString As String, ByVal FieldLength As Integer, ByVal Characters As String) As String

        PadLeftZero = MyString & CStr(AddToNumber)

        ' Zeros go in front of MyString and the number until they reach FieldLength. A FieldLength
        ' at or below the current length returns them unchanged.
        Do While PadLeftZero.Length < FieldLength
            PadLeftZero = "0" & PadLeftZero
        Loop

    End Function


    ''' <summary>
    ''' Right-pads MyString with zeros up to FieldLength, for example "12" with FieldLength 5 gives
    ''' "12000". A FieldLength at or below the current length returns MyString as is.
    ''' </summary>
    Private Function PadRightZero(ByVal AddToNumber As Integer, ByVal MyString As String, ByVal FieldLength As Integer, ByVal Characters As String) As String

        PadRightZero = MyString

        Do While PadRightZero.Length < FieldLength
            PadRightZero = PadRightZero & "0"
        Loop

    End Function

    ''' <summary>
    ''' Pads in the same way as the four-argument overload; ProcessL calls this one, where an empty
    ''' MyString and FieldLength 0 give back an empty string.
    ''' </summary>
    Private Function PadRightZero(ByVal thestring As String, ByVal AddToNumber As Integer, ByVal MyString As String, ByVal FieldLength As Integer, ByVal Characters As String) As String

        PadRightZero = MyString

        Do While PadRightZero.Length < FieldLength
            PadRightZero = PadRightZero & "0"
        Loop

    End Function

    ''' <summary>
    ''' Reports whether bit MyBit, counting from 0 at the least significant bit, is set in MyByte.
    ''' The increment and the later minus one cancel, so the mask is 2 to the power of the original
    ''' MyBit. Example: MyByte 5 (binary 101) with MyBit 2 gives mask 4, and 5 And 4 = 4, so True;
    ''' MyBit 1 gives mask 2, and 5 And 2 = 0, so False. MyBit must stay within 0 to 30, since 2^31
    ''' exceeds Integer and CInt throws OverflowException.
    ''' </summary>
    Function BitSet(ByVal MyByte As Integer, ByVal MyBit As Integer) As Boolean
        Dim nTemp As Integer
        Dim bRet As Boolean
        MyBit = MyBit + 1
        nTemp = CInt(2 ^ (MyBit - 1))
        bRet = (MyByte And nTemp) > 0
        BitSet = bRet
    End Function

    ''' <summary>
    ''' Appends sMsg unchanged to PrnText, keeping lines in call order.
    ''' </summary>
    Private Sub addText(ByVal sMsg As String, ByVal sColor As Color, ByVal lbSize As Integer, ByVal bPrnt As Boolean)
        PrnText.Add(sMsg)
    End Sub
    ''' <summary>
    ''' Forwards to the five-argument overload with black as the background colour.
    ''' </summary>
    Private Sub addText(ByVal sMsg As String, ByVal sColor As Color, ByVal lbSize As Integer, ByVal myFormat As LocalizedText.MachineType)
        addText(sMsg, sColor, Drawing.Color.Black, lbSize, myFormat)
    End Sub

    Private Sub addText(ByVal sMsg As String, ByVal sColor As Color, ByVal sBackColor As Color, ByVal lbSize As Integer, ByVal myFormat As LocalizedText.MachineType)
        ' sMsg must not be Nothing, since its Length is read first; an empty message skips the
        ' replacements.
        If sMsg.Length <> 0 Then
            ' Angle brackets are replaced before line breaks so that the <br/> tags inserted below
            ' are not themselves turned into &lt and &gt.
            sMsg = Replace(sMsg, "<", "&lt")
            sMsg = Replace(sMsg, ">", "&gt")
            ' Only a CR followed by LF becomes <br/>; a lone CR or LF stays in the text.
            sMsg = Replace(sMsg, vbCr & vbLf, "<br/>")
        End If
    End Sub


#End Region

#Region "Macro Functions"

    ''' <summary>
    ''' Numeric text is read with CInt; any other text uses the character code of its first
    ''' character minus 48, which is its distance from the character 0. Example: "12" gives "12",
    ''' while "A" (code 65) gives 17 and so "17". PadLeftZero with FieldLength 0 only turns the
    ''' integer into text.
    ''' </summary>
    Private Function ProcessM(ByVal nn As String) As String
        Dim nncode As Integer
        If Not IsNumeric(nn) Then
            nncode = Asc(CChar(nn)) - 48
        Else
            nncode = CInt(nn)
        End If

        ProcessM = PadLeftZero(nncode, "", 0, "0")
    End Function
    ''' <summary>
    ''' nn must be numeric text, because CInt throws InvalidCastException otherwise. Codes 10 to 28
    ''' have descriptions, 0 and 29 to 35 return an empty string, and every other value returns the
    ''' UNKNOWN marker with nn as given.
    ''' </summary>
    Private Function ProcessD(ByVal nn As String) As String
        Select Case CInt(nn)
            Case 0
                ProcessD = String.Empty
            Case 10
                ProcessD = "BORE MILL CONSTANT dimension"
            Case 11
                ProcessD = "SET DEFAULT PLANE"
            Case 12
                ProcessD = "G18 ROTATE LEFT 15*"
            Case 13
                ProcessD = "G18 ROTATE RIGHT 15*"
            Case 14
                ProcessD = "SET SKIP IGNORE RETURN POINT"
            Case 15
                ProcessD = "CANCEL SKIP IGNORE RETURN POINT"
            Case 16
                ProcessD = "G02/G03 MILL IJ vector"
            Case 17
                ProcessD = "G02/G03 MILL KI vector"
            Case 18
                ProcessD = "G02/G03 MILL JK vector"
            Case 19
                ProcessD = "LINE TURNING WITH ROUND CORNER"
            Case 20
                ProcessD = "FACE TURNING WITH ROUND CORNER"
            Case 21
                ProcessD = "CURVE TURNING WITH ROUND CORNER"
            Case 22
                ProcessD = "DRILLING CYCLE SET"
            Case 23
                ProcessD = "DIAMETER MODE (TURN)"
            Case 24
                ProcessD = "RADIUS MODE (TURN)"
            Case 25
                ProcessD = "X AXIS POLAR COORDINATE LINEAR INTERPOLATION"
            Case 26
                ProcessD = "Z AXIS POLAR COORDINATE LINEAR INTERPOLATION"
            Case 27
                ProcessD = "POLAR COORDINATE CANCEL"
            Case 28
                ProcessD = "AREA CUTTING"
            Case 29
                ProcessD = ""
            Case 30
                ProcessD = ""
            Case 31
                ProcessD = ""
            Case 32
                ProcessD = ""
            Case 33
                ProcessD = ""
            Case 34
                ProcessD = ""
            Case 35
                ProcessD = ""
            Case Else
                ProcessD = "UNKNOWN " & nn & " . NEED TO ADD TO LANGUAGE.XML"
        End Select


    End Function
    ''' <summary>
    ''' Uses the same descriptions as ProcessD shifted down by nine, so G code n returns the text of
    ''' D code n + 9. For example, ProcessG("1") and ProcessD("10") both give "BORE MILL CONSTANT
    ''' dimension". Codes 1 to 19 are described, 0 and 20 to 26 give an empty string, and the rest
    ''' give the UNKNOWN marker.
    ''' </summary>
    Private Function ProcessG(ByVal nn As String) As String
        Select Case CInt(nn)
            Case 0
                ProcessG = String.Empty
            Case 1
                ProcessG = "BORE MILL CONSTANT dimension"
            Case 2
                ProcessG = "SET DEFAULT PLANE"
            Case 3
                ProcessG = "G18 ROTATE LEFT 15*"
            Case 4
                ProcessG = "G18 ROTATE RIGHT 15*"
            Case 5
                ProcessG = "SET SKIP IGNORE RETURN POINT"
            Case 6
                ProcessG = "CANCEL SKIP IGNORE RETURN POINT"
            Case 7
                ProcessG = "G02/G03 MILL IJ vector"
            Case 8
                ProcessG = "G02/G03 MILL KI vector"
            Case 9
                ProcessG = "G02/G03 MILL JK vector"
            Case 10
                ProcessG = "LINE TURNING WITH ROUND CORNER"
            Case 11
                ProcessG = "FACE TURNING WITH ROUND CORNER"
            Case 12
                ProcessG = "CURVE TURNING WITH ROUND CORNER"
            Case 13
                ProcessG = "DRILLING CYCLE SET"
            Case 14
                ProcessG = "DIAMETER MODE (TURN)"
            Case 15
                ProcessG = "RADIUS MODE (TURN)"
            Case 16
                ProcessG = "X AXIS POLAR COORDINATE LINEAR INTERPOLATION"
            Case 17
                ProcessG = "Z AXIS POLAR COORDINATE LINEAR INTERPOLATION"
            Case 18
                ProcessG = "POLAR COORDINATE CANCEL"
            Case 19
                ProcessG = "AREA CUTTING"
            Case 20
                ProcessG = ""
            Case 21
                ProcessG = ""
            Case 22
                ProcessG = ""
            Case 23
                ProcessG = ""
            Case 24
                ProcessG = ""
            Case 25
                ProcessG = ""
            Case 26
                ProcessG = ""
            Case Else
                ProcessG = "UNKNOWN " & nn & " . NEED TO ADD TO LANGUAGE.XML"
        End Select


    End Function
    ''' <summary>
    ''' sLang starts empty, so the Select Case decides the result. Codes 1 to 7 come back as their
    ''' own digit, for example 3 gives "3"; 0 and 8 give an empty string, and any other value gives
    ''' the UNKNOWN marker.
    ''' </summary>
    Private Function ProcessF(ByVal nn As String) As String
        Dim nncode As Integer = CInt(nn)
        Dim sLang As String = String.Empty
        If sLang = String.Empty Then
            Select Case nncode
                Case 0
                    ProcessF = String.Empty
                Case 1
                    ProcessF = PadLeftZero(1, "", 0, "")
                Case 2
                    ProcessF = PadLeftZero(2, "", 0, "")
                Case 3
                    ProcessF = PadLeftZero(3, "", 0, "")
                Case 4
                    ProcessF = PadLeftZero(4, "", 0, "")
                Case 5
                    ProcessF = PadLeftZero(5, "", 0, "")
                Case 6
                    ProcessF = PadLeftZero(6, "", 0, "")
                Case 7
                    ProcessF = PadLeftZero(7, "", 0, "")
                Case 8
                    ProcessF = ""
                Case Else
                    ProcessF = "UNKNOWN " & nn & " . NEED TO ADD TO LANGUAGE.XML"
            End Select
        Else
            ProcessF = sLang
        End If
    End Function
    Private Function ProcessL(ByVal nn As String) As String
        Dim nncode As Integer = CInt(nn)
        ' With an empty MyString and FieldLength 0, PadRightZero returns an empty string, so the
        ' Select Case below decides the result whatever nncode is.
        Dim sLang As String = PadRightZero("", nncode - 31, String.Empty, 0, "")
        If sLang = String.Empty Then
            ' Codes 0, 1 and 32 to 38 give an empty string; any other code, such as 2 or 31, gives
            ' the UNKNOWN marker.
            Select Case nncode
                Case 0
                    ProcessL = String.Empty
                Case 1
                    ProcessL = ""
                Case 32
                    ProcessL = ""
                Case 33
                    ProcessL = ""
                Case 34
                    ProcessL = ""
                Case 35
                    ProcessL = ""
                Case 36
                    ProcessL = ""
                Case 37
                    ProcessL = ""
                Case 38
                    ProcessL = ""
                Case Else
                    ProcessL = "UNKNOWN " & nn & " . NEED TO ADD TO LANGUAGE.XML"
            End Select
        Else
            ProcessL = sLang
        End If
    End Function

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even when disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HtmlPanel1 = New TheArtOfDev.HtmlRenderer.WinForms.HtmlPanel()
        Me.SuspendLayout()
        '
        'HtmlPanel1
        '
        Me.HtmlPanel1.AutoScroll = True
        Me.HtmlPanel1.AutoScrollMinSize = New System.Drawing.Size(597, 20)
        Me.HtmlPanel1.BackColor = System.Drawing.SystemColors.Window
        Me.HtmlPanel1.BaseStylesheet = Nothing
        Me.HtmlPanel1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HtmlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HtmlPanel1.Location = New System.Drawing.Point(0, 0)
        Me.HtmlPanel1.Name = "HtmlPanel1"
        Me.HtmlPanel1.Size = New System.Drawing.Size(597, 370)
        Me.HtmlPanel1.TabIndex = 0
        Me.HtmlPanel1.Text = "HtmlPanel1"
        '
        'frmPreview2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 370)
        Me.Controls.Add(Me.HtmlPanel1)
        Me.Name = "frmPreview2"
        Me.Text = "frmPreview2"
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Docked to fill the form, so it resizes with the client area; WithEvents lets Handles clauses
    ''' attach to its events.
    ''' </summary>
    Friend WithEvents HtmlPanel1 As TheArtOfDev.HtmlRenderer.WinForms.HtmlPanel

End Class
End Namespace
