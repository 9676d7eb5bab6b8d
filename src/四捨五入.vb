Module 四捨五入

   '  p_kingaku（金額）を　p_kurai（四捨五入する桁）の位で四捨五入します。　　
    '　－－－－－－－－－－－－　　　
    'p_hasusyori　端数処理
    'p_kurai　　　くらい
	Function calc_hasu(ByVal p_kingaku, ByVal p_kurai, ByVal p_hasusyori) As Decimal
		If IsDBNull(p_kingaku) Then
			calc_hasu = 0
			Exit Function
		End If

		Dim mos As Object, baitosu As Integer
        Select Case p_kurai
            Case 1
				'万円
				baitosu = 10000
            Case 2
				'千円
				baitosu = 1000
            Case 3
				'百円
				baitosu = 100
            Case 4
				'十円
				baitosu = 10
            Case 5
				'円
                baitosu = 0
            Case 6
				'角
				baitosu = 10
            Case 7
				'銭
				baitosu = 100

            ' Unknown codes return 0, the same as a real zero result.
            Case Else
                calc_hasu = 0
                Exit Function
        End Select

        Select Case p_hasusyori
            Case 1
				'切捨て
				mos = 0
            Case 2
				'切上げ
				' Any remainder moves up: the negated amount is floored, and negated back below.
				mos = 0
				p_kingaku = -CDec(p_kingaku)
            Case 3
				'四捨五入
                mos = 0.5
            Case Else
				calc_hasu = 0
				Exit Function
		End Select

        ' Int floors, so negative amounts move toward minus infinity. Example, 百円 half-up:
        ' 12345/100+0.5=123.95, giving 12300.
        Select Case p_kurai
            Case 1, 2, 3, 4		'万円～十円
                calc_hasu = Int(p_kingaku / baitosu + mos) * baitosu
            ' baitosu is 0 here, so this branch must never divide by it.
            Case 5				'端数の計算無し
                calc_hasu = Int(p_kingaku + mos)
            Case 6, 7			'角・銭
                calc_hasu = Int((p_kingaku * baitosu + mos)) / baitosu
        End Select
        If p_hasusyori = 2 Then calc_hasu = -calc_hasu

    End Function


End Module
