''' <summary>
''' Adds one grid row for each player key from first to last, inclusive, reading each stored array's
''' string fields and converting them implicitly to integers. Each row holds the name and five
''' ratios, four of them shares of the same four-field total. The form title then gets field 17 of
''' the first player appended.
''' </summary>
Public Class frmStats

    Public Sub New(ByVal first As Integer, ByVal last As Integer, ByRef players As Hashtable)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim AB1, AB2, PA1, PA2, H1, H2, R, S, H3, H4, BB As Integer
        Dim HR1, HR2, B2_1, B2_2, B1_1, B1_2, B3_1, B3_2, K As Integer
        Dim FB, GB, LD As Integer
        Dim AB3, AB4, HR3, HR4, BB2, K2, B2_3, B3_3, B1_3 As Integer
        ' One array is refilled for every player before being added as a row; index 0 holds the
        ' name and 1 to 5 the ratios.
        Dim row(6) As Object

        For i As Integer = first To last
            AB1 = players.Item(i)(1)
            AB2 = players.Item(i)(20)
            BB = players.Item(i)(2)
            HR2 = players.Item(i)(21)
            H1 = players.Item(i)(3)
            HR1 = players.Item(i)(22)
            H2 = players.Item(i)(4)
            B3_2 = players.Item(i)(23)

            ' For example, fields 20 to 23 summing to 30 over a total of 100 gives ".300".
            row(1) = ((AB2 + HR2 + HR1 + B3_2) / (AB1 + BB + H1 + H2)).ToString(".000")
            GB = players.Item(i)(5)
            FB = players.Item(i)(6)
            LD = players.Item(i)(7)
            B2_1 = players.Item(i)(24)
            B1_1 = players.Item(i)(25)
            K = players.Item(i)(26)

            B1_2 = players.Item(i)(8)
            B2_2 = players.Item(i)(9)
            B3_1 = players.Item(i)(10)
            S = players.Item(i)(27)
            PA1 = players.Item(i)(28)
            PA2 = players.Item(i)(29)

            R = players.Item(i)(11)
            AB3 = players.Item(i)(12)
            H3 = players.Item(i)(13)
            HR3 = players.Item(i)(30)
            AB4 = players.Item(i)(31)
            HR4 = players.Item(i)(32)

            H4 = players.Item(i)(14)
            BB2 = players.Item(i)(15)
            K2 = players.Item(i)(16)
            B2_3 = players.Item(i)(33)
            B3_3 = players.Item(i)(34)
            B1_3 = players.Item(i)(35)

            ' The percent format scales by 100, so a share of 25 over 200 shows as "12.5%".
            row(2) = (BB / (AB1 + BB + H1 + H2)).ToString("##.#%")
            row(3) = (H1 / (AB1 + BB + H1 + H2)).ToString("##.#%")
            row(4) = (H2 / (AB1 + BB + H1 + H2)).ToString("##.#%")
            row(5) = (AB1 / (AB1 + BB + H1 + H2)).ToString("##.#%")
            row(0) = players.Item(i)(19) & " " & players.Item(i)(18)
            DataGridView1.Rows.Add(row)
        Next

        Me.Text &= players.Item(first)(17)
    End Sub
End Class
