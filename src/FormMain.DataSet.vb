' Copies each stock's latest snapshot from Data3 into the per-time table Data and the per-stock
' record Data2. Before copying, it fetches the price and volume through Get_value for any stock
' whose price is still -1. A stock whose lookup returns "ERR" is flagged for deletion and skipped.
Option Strict Off
Option Explicit On

Imports NDde.Client


Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Sub DataSet()
        Dim i, jj As Integer
        Dim s, S2 As String

        For i = 1 To nStockMax
            ' A price of -1 triggers a fresh lookup by topic, and both kehai fields are then
            ' seeded with the fetched price.
            If Data3(i).price = -1 Then
                s = Data3(i).topic
                S2 = Get_value(s, "現在値")
                If S2 = "ERR" Then
                    Data3(i).price = 0
                    Data2(i).delete = True
                    ' The jump leaves Data(i, time) and Data2's quotes for this stock unchanged at
                    ' this time.
                    GoTo Kara_next
                End If
                ' Non-numeric replies become 0.
                If IsNumeric(S2) Then Data3(i).price = CInt(S2) Else Data3(i).price = 0
                S2 = Get_value(s, "出来高")
                If IsNumeric(S2) Then Data3(i).volume = CInt(S2) Else Data3(i).volume = 0
                Data3(i).kkehai = Data3(i).price
                Data3(i).ukehai = Data3(i).price
            End If
            Data(i, time).price = Data3(i).price
            Data(i, time).volume = Data3(i).volume
            If Data2(i).firstTime = 0 Then 'コピー前から初期時間が決まっていない場合
                ' Option Strict Off lets these integers act as conditions, so firstTime is set
                ' only when volume and price are both nonzero.
                If Data(i, time).volume Then
                    If Data(i, time).price Then Data2(i).firstTime = time
                End If
            End If

            Data2(i).kkehai = Data3(i).kkehai
            Data2(i).ukehai = Data3(i).ukehai

            ' Indexes 0 through 7 are copied for both sides.
            For jj = 0 To 7
                Data2(i).kkehaiR(jj) = Data3(i).kkehaiR(jj)
                Data2(i).ukehaiR(jj) = Data3(i).ukehaiR(jj)
            Next jj

            Data2(i).overkehai = Data3(i).overkehai
            Data2(i).underkehai = Data3(i).underkehai
Kara_next:
        Next i

    End Sub


End Class
