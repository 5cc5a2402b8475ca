Imports System.Configuration
Imports System.Globalization

''' <summary>
''' The program's start and the globals its forms share. Sub Main reads App.config, opens the
''' database and shows 商品マスター 緊急登録 for the caller given on the command line:
''' 店舗 担当者 仕入先 商品コード メーカー 全店舗(1) 店舗ロック(1), each optional, in that order.
''' The exit code is 0 when a product was registered, else 1.
''' </summary>
Public Module modMain
    Public gintIni会社 As Integer
    Public gintIni端末 As Integer
    ''' <summary>True: ask before registering.</summary>
    Public gblnIni実行chk As Boolean

    Public gobjCommDB As clsCommDB
    Public gobjSiire As clsSIIRE.mclsSIIRE
    Public gobjMaker As clsMAKER.mclsMAKER
    Public gobjBumon As clsBUMON.mclsBUMON
    Public gobjTenpo As clsTENPO.mclsTENPO
    Public gobjTaxmf As clsTAXMF.mclsTAXMF
    Public gobj共通TAX As cls共通TAX.mcls共通TAX
    ''' <summary>The one search form every search goes through.</summary>
    Public gFrmMs_Get As frmMASTER_GET.mfrmMASTER_GET

    ''' <summary>Code and name of each master, filled by the dialog's Load.</summary>
    Public gdtbSIIRE As DataTable
    Public gdtbMAKER As DataTable
    Public gdtbBUMON As DataTable
    Public gdtbTENPO As DataTable

    Public Sub Main(ByVal args() As String)
        Call subInitialize()
        Dim frm As frmQuickSyohn = fncCreateQuickSyohn(args)
        frm.ShowDialog()
        Dim intExitCode As Integer = If(frm.gblnOutFlag, 0, 1)
        ' Disposed before the exit: under Mono, the dialog's message boxes left to the finalizer at
        ' exit crash the process and change its exit code.
        frm.Dispose()
        Environment.Exit(intExitCode)
    End Sub

    ''' <summary>Reads the settings, opens the database and creates the shared objects.</summary>
    Public Sub subInitialize()
        gintIni会社 = fncCheck_CInt(ConfigurationManager.AppSettings("会社"))
        gintIni端末 = fncCheck_CInt(ConfigurationManager.AppSettings("端末"))
        gblnIni実行chk = fncCheck_CInt(ConfigurationManager.AppSettings("実行chk")) = 1

        gobjCommDB = New clsCommDB
        gobjCommDB.mcnnMate = New NpgsqlConnection(ConfigurationManager.ConnectionStrings("H0302MK").ConnectionString)
        gobjCommDB.mcnnMate.Open()
        gobjSiire = New clsSIIRE.mclsSIIRE With {.mcnnMate = gobjCommDB.mcnnMate}
        gobjMaker = New clsMAKER.mclsMAKER With {.mcnnMate = gobjCommDB.mcnnMate}
        gobjBumon = New clsBUMON.mclsBUMON With {.mcnnMate = gobjCommDB.mcnnMate}
        gobjTenpo = New clsTENPO.mclsTENPO With {.mcnnMate = gobjCommDB.mcnnMate}
        gobjTaxmf = New clsTAXMF.mclsTAXMF With {.mcnnMate = gobjCommDB.mcnnMate}
        gobj共通TAX = New cls共通TAX.mcls共通TAX
        gFrmMs_Get = New frmMASTER_GET.mfrmMASTER_GET
    End Sub

    ''' <summary>The dialog with its caller fields set from the command line.</summary>
    Public Function fncCreateQuickSyohn(ByVal args() As String) As frmQuickSyohn
        Dim frm As New frmQuickSyohn
        Dim strArgs(6) As String
        Array.Copy(args, strArgs, Math.Min(args.Length, strArgs.Length))

        frm.gintInTenpo = fncCheck_CInt(strArgs(0))
        frm.glngInTanto = fncCheck_CLng(strArgs(1))
        ReDim gobjSiire.mudtSIIRE(0)
        gobjSiire.mudtSIIRE(0).mintKAISYA = gintIni会社
        gobjSiire.mudtSIIRE(0).mintCD = fncCheck_CInt(strArgs(2))
        If 0 < gobjSiire.mudtSIIRE(0).mintCD AndAlso gobjSiire.fnc仕入先_get() Then
            frm.gudtInSiire = gobjSiire.mudtSIIRE(0)
        End If
        frm.glngInCD = fncCheck_CLng(strArgs(3))
        frm.gintInMaker = fncCheck_CInt(strArgs(4))
        frm.gblnInAllTenpo = fncCheck_CInt(strArgs(5)) = 1
        frm.gintInSyohnTenpoLock = fncCheck_CInt(strArgs(6))
        Return frm
    End Function

    ''' <summary>The number in the text, commas allowed; 0 when it is empty or not a number.</summary>
    Public Function fncCheck_CDec(ByVal strValue As String) As Decimal
        Dim decValue As Decimal
        If Decimal.TryParse(strValue, NumberStyles.Number, CultureInfo.CurrentCulture, decValue) Then Return decValue
        Return 0D
    End Function

    Public Function fncCheck_CInt(ByVal strValue As String) As Integer
        Dim decValue As Decimal = fncCheck_CDec(strValue)
        If decValue < Integer.MinValue OrElse Integer.MaxValue < decValue Then Return 0
        Return CInt(decValue)
    End Function

    Public Function fncCheck_CLng(ByVal strValue As String) As Long
        Dim decValue As Decimal = fncCheck_CDec(strValue)
        If decValue < Long.MinValue OrElse Long.MaxValue < decValue Then Return 0
        Return CLng(decValue)
    End Function
End Module
