Imports System.Data.Odbc
Module acc_nar
    Public ADV As Double = 0, EXPORT_1 As New FrmEData, SLOCK As New FrmData, SELRANGE As New FrmRange 'Lock window is shown using FrmData by setting certain ode value to SLOCKCODE if SLOCKCODE = "" no locking else locking coded in SLOCKCODE variable
    Public EDFTITLE$, EDFDATE$, EDFDEPT$, EDFUID1$, EDFUID2$, OLD_FDATE$, OLD_TDATE$
    Public STH$ = "", STH1$ = "", STH2$ = "", STH4$ = ""     'Used in Account Statement
    Public WHT1$, WHT, WHT2             'Like title1 overall report where condition 
    Public ACTION
    Public INVPER As Single = 62
    Public CPM As Single = 0  'Current Purchasing Manager

    Public SUPP_GROUP_CODE = "AD00-0"
    Public SUPP_GROUP_NAME = "DEALER"
    Public bill_found As Boolean
End Module
