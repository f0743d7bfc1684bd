' Stand-in for Microsoft.VisualBasic.Compatibility.VB6, the VB6 compatibility library that the
' upgraded forms call and that these machines do not have. Only the members the program calls:
' Format with VB6 patterns, GetItemData, ListBoxItem, LabelArray, ButtonArray, FixedLengthString
' and the twips conversions.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Globalization
Imports System.Text
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ' 1440 twips an inch at 96 pixels an inch.
        Private Const TwipsPorPixel As Double = 15

        ''' <summary>
        ''' Each of the four conversions uses the fixed 15 whatever the screen, while the
        ''' compatibility library's conversions follow the screen's actual resolution.
        ''' </summary>
        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPorPixel
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / TwipsPorPixel
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPorPixel
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPorPixel
        End Function

        Public Function GetItemData(ByVal pLista As ComboBox, ByVal pIndice As Integer) As Integer
            Return DirectCast(pLista.Items(pIndice), ListBoxItem).ItemData
        End Function

        ''' <summary>
        ''' VB6 Format: a date, a number or text that reads as one is formatted with a VB6 pattern;
        ''' other text comes back as it is.
        ''' </summary>
        Public Function Format(ByVal pExpressao As Object, Optional ByVal pEstilo As String = "") As String
            If pExpressao Is Nothing OrElse TypeOf pExpressao Is DBNull Then Return ""
            ' An empty style gives an empty string for a date here, since FormataData copies only
            ' the pattern, where VB6 Format gives the general date.
            If TypeOf pExpressao Is Date Then Return FormataData(DirectCast(pExpressao, Date), pEstilo)
            If TypeOf pExpressao Is String Then
                Dim xTexto As String = DirectCast(pExpressao, String)
                Dim xNumero As Decimal
                If Decimal.TryParse(xTexto, NumberStyles.Number, CultureInfo.CurrentCulture, xNumero) Then
                    Return FormataNumero(xNumero, pEstilo)
                End If
                Dim xData As Date
                If Date.TryParse(xTexto, CultureInfo.CurrentCulture, DateTimeStyles.None, xData) Then
                    Return FormataData(xData, pEstilo)
                End If
                Return xTexto
            End If
            Return FormataNumero(Convert.ToDecimal(pExpressao, CultureInfo.CurrentCulture), pEstilo)
        End Function

        Private Function FormataData(ByVal pData As Date, ByVal pEstilo As String) As String
            Dim xCultura As DateTimeFormatInfo = CultureInfo.CurrentCulture.DateTimeFormat
            Dim xSaida As New StringBuilder()
            Dim xAposHora As Boolean = False
            Dim i As Integer = 0
            Do While i < pEstilo.Length
                Dim xLetra As Char = Char.ToLowerInvariant(pEstilo.Chars(i))
                Dim n As Integer = 1
                Do While i + n < pEstilo.Length AndAlso Char.ToLowerInvariant(pEstilo.Chars(i + n)) = xLetra
                    n += 1
                Loop
                Select Case xLetra
                    Case "d"c
                        If n = 1 Then
                            xSaida.Append(pData.Day)
                        ElseIf n = 2 Then
                            xSaida.Append(pData.Day.ToString("00"))
                        ElseIf n = 3 Then
                            xSaida.Append(xCultura.GetAbbreviatedDayName(pData.DayOfWeek))
                        Else
                            xSaida.Append(xCultura.GetDayName(pData.DayOfWeek))
                        End If
                    ' Any run of w gives the weekday, so ww is not the week of the year as it is
                    ' in VB6 Format.
                    Case "w"c
                        xSaida.Append(CInt(pData.DayOfWeek) + 1)
                    Case "m"c
                        ' After h or hh, m and mm are minutes; elsewhere they are the month.
                        If xAposHora AndAlso n <= 2 Then
                            xSaida.Append(If(n = 1, pData.Minute.ToString(), pData.Minute.ToString("00")))
                        ElseIf n = 1 Then
                            xSaida.Append(pData.Month)
                        ElseIf n = 2 Then
                            xSaida.Append(pData.Month.ToString("00"))
                        ElseIf n = 3 Then
                            xSaida.Append(xCultura.GetAbbreviatedMonthName(pData.Month))
                        Else
                            xSaida.Append(xCultura.GetMonthName(pData.Month))
                        End If
                    ' A single y gives the two-digit year here; in VB6 Format it is the day of the
                    ' year.
                    Case "y"c
                        If n <= 2 Then
                            xSaida.Append((pData.Year Mod 100).ToString("00"))
                        Else
                            xSaida.Append(pData.Year.ToString("0000"))
                        End If
                    Case "h"c
                        xSaida.Append(If(n = 1, pData.Hour.ToString(), pData.Hour.ToString("00")))
                    Case "n"c
                        xSaida.Append(If(n = 1, pData.Minute.ToString(), pData.Minute.ToString("00")))
                    Case "s"c
                        xSaida.Append(If(n = 1, pData.Second.ToString(), pData.Second.ToString("00")))
                    Case "/"c
                        xSaida.Append(xCultura.DateSeparator)
                        n = 1
                    Case ":"c
                        xSaida.Append(xCultura.TimeSeparator)
                        n = 1
                    ' Characters with no case here, VB6's backslash escape and quotes among them,
                    ' are copied as they are, so escaped or quoted letters are still read as
                    ' codes, and named formats such as Short Date are not recognized as VB6 Format
                    ' recognizes them.
                    Case Else
                        xSaida.Append(pEstilo.Chars(i))
                        n = 1
                End Select
                If "dwmyhns".IndexOf(xLetra) >= 0 Then xAposHora = (xLetra = "h"c)
                i += n
            Loop
            Return xSaida.ToString()
        End Function

        Private Function FormataNumero(ByVal pNumero As Decimal, ByVal pEstilo As String) As String
            If pEstilo = "" Then Return pNumero.ToString(CultureInfo.CurrentCulture)
            ' Only the first two sections count: VB6 Format's third section, for zero, and fourth,
            ' for Null, are ignored, and % scaling, exponents and literals between digit
            ' placeholders, as in 000-000, are not applied.
            Dim xSecoes As String() = pEstilo.Split(";"c)
            Dim xSecao As String = xSecoes(0)
            Dim xSinal As String = ""
            If pNumero < 0 Then
                If xSecoes.Length > 1 AndAlso xSecoes(1) <> "" Then
                    xSecao = xSecoes(1)
                Else
                    xSinal = "-"
                End If
                pNumero = -pNumero
            End If

            Dim xPrimeiro As Integer = xSecao.IndexOfAny("0#.".ToCharArray())
            If xPrimeiro < 0 Then Return xSinal & xSecao
            Dim xUltimo As Integer = xSecao.LastIndexOfAny("0#.,".ToCharArray())
            Dim xMascara As String = xSecao.Substring(xPrimeiro, xUltimo - xPrimeiro + 1)
            Dim xPonto As Integer = xMascara.IndexOf("."c)
            Dim xInteira As String = If(xPonto < 0, xMascara, xMascara.Substring(0, xPonto))
            Dim xDecimal As String = If(xPonto < 0, "", xMascara.Substring(xPonto + 1))
            Dim xMinDecimais As Integer = xDecimal.Length - xDecimal.Replace("0", "").Length
            Dim xMaxDecimais As Integer = xMinDecimais + xDecimal.Length - xDecimal.Replace("#", "").Length
            Dim xMinInteiros As Integer = xInteira.Length - xInteira.Replace("0", "").Length
            Dim xAgrupa As Boolean = xInteira.Contains(",")

            Dim xCultura As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Dim xValor As Decimal = Math.Round(pNumero, xMaxDecimais, MidpointRounding.AwayFromZero)
            Dim xDigitos As String = xValor.ToString("F" & xMaxDecimais, CultureInfo.InvariantCulture)
            Dim xPartes As String() = xDigitos.Split("."c)
            Dim xInteiros As String = xPartes(0).TrimStart("0"c).PadLeft(xMinInteiros, "0"c)
            If xAgrupa Then
                Dim xGrupos As New StringBuilder()
                For k As Integer = 0 To xInteiros.Length - 1
                    If k > 0 AndAlso (xInteiros.Length - k) Mod 3 = 0 Then xGrupos.Append(xCultura.NumberGroupSeparator)
                    xGrupos.Append(xInteiros.Chars(k))
                Next
                xInteiros = xGrupos.ToString()
            End If
            Dim xFracao As String = If(xPartes.Length > 1, xPartes(1), "")
            Do While xFracao.Length > xMinDecimais AndAlso xFracao.EndsWith("0")
                xFracao = xFracao.Substring(0, xFracao.Length - 1)
            Loop

            Dim xSaida As String = xInteiros
            If xFracao <> "" Then xSaida &= xCultura.NumberDecimalSeparator & xFracao
            Return xSinal & xSecao.Substring(0, xPrimeiro) & xSaida & xSecao.Substring(xUltimo + 1)
        End Function

    End Module

    ''' <summary>
    ''' An item of a list or combo with its VB6 ItemData.
    ''' </summary>
    Public Class ListBoxItem
        Public ItemString As String
        Public ItemData As Integer

        Public Sub New(ByVal pTexto As String, ByVal pDado As Integer)
            ItemString = pTexto
            ItemData = pDado
        End Sub

        Public Overrides Function ToString() As String
            Return ItemString
        End Function
    End Class

    ''' <summary>
    ''' A VB6 fixed-length string: the value is cut or padded with spaces to its length.
    ''' </summary>
    Public Class FixedLengthString
        Private ReadOnly mTamanho As Integer
        Private mValor As String

        Public Sub New(ByVal pTamanho As Integer)
            mTamanho = pTamanho
            mValor = New String(" "c, pTamanho)
        End Sub

        Public Property Value() As String
            Get
                Return mValor
            End Get
            Set(ByVal pValor As String)
                mValor = If(pValor, "").PadRight(mTamanho).Substring(0, mTamanho)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A VB6 control array: the controls set with SetIndex, reached by their index.
    ''' </summary>
    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mControles As New Dictionary(Of Short, T)

        Public Sub New(ByVal pContainer As IContainer)
            pContainer.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal pIndice As Short) As T
            Get
                Return mControles(pIndice)
            End Get
        End Property

        Public Overridable Sub SetIndex(ByVal pControle As T, ByVal pIndice As Short)
            mControles(pIndice) = pControle
        End Sub

        Public Function GetIndex(ByVal pControle As T) As Short
            For Each xPar As KeyValuePair(Of Short, T) In mControles
                If xPar.Value Is pControle Then Return xPar.Key
            Next
            Return -1
        End Function

        ''' <summary>
        ''' Empty here; in the compatibility library, ending initialization wires the controls'
        ''' events to the array's events, which in this stub only ButtonArray does, for Click alone,
        ''' as each button is indexed.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)

        Public Sub New(ByVal pContainer As IContainer)
            MyBase.New(pContainer)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)

        ''' <summary>
        ''' Raised by the click of any button of the array, with that button as the sender.
        ''' </summary>
        Public Event Click As EventHandler

        Public Sub New(ByVal pContainer As IContainer)
            MyBase.New(pContainer)
        End Sub

        Public Overrides Sub SetIndex(ByVal pControle As Button, ByVal pIndice As Short)
            MyBase.SetIndex(pControle, pIndice)
            AddHandler pControle.Click, AddressOf Clicado
        End Sub

        Private Sub Clicado(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub
    End Class

End Namespace
