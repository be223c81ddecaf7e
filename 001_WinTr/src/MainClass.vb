Option Strict Off
Option Explicit On
Public Class MainClass
	Public Tag_10 As UShort
	Public Tag_11 As Boolean
	Public Tag_12 As Boolean
	Public Tag_13 As Boolean
	Public Tag_14 As Boolean
	Public Tag_15 As Boolean
	Public Tag_16 As Boolean
	Public Tag_17 As Boolean
	Public Tag_18 As Boolean
	Public Tag_19 As Boolean
	Public Tag_20 As Boolean
	Public Tag_21 As Boolean
	Public Tag_22 As Boolean
	Public Tag_23 As Boolean
	Public Tag_24 As Boolean
	Public Tag_25 As Boolean
	Public Tag_26 As Boolean
	Public Tag_27 As UShort
	Public Tag_28 As UShort
	Public Tag_29 As Boolean
	Public Tag_30 As Boolean
	Public Tag_31 As Boolean
	Public Tag_32 As UShort
	Public Tag_33 As Boolean
	Public Tag_34 As Boolean
	Public Tag_35 As Boolean
	''' <summary>
	''' Each call runs exactly one step, chosen by Tag_10, then advances it, so a full cycle takes
	''' 43 calls. A Tag_10 above 42 matches no case and the sequence stops advancing.
	''' </summary>
	Public Sub Load()
		
		'* LAVAGE CM4
		Select Case Tag_10
			' Reloads the three setpoints at the start of every cycle, which undoes the drift that
			' steps 18 and 20 leave in Tag_32.
			Case 0
				''' position idéal sup_h 24.5 point sup bas 71.5 point bas
				Tag_27 = 485 '' 'info ide1
				Tag_28 = 715 '' 'info ideb
				Tag_32 = 479 '' 'info pmin
				Tag_10 = 1
			Case 1
				''' selection cmip
				Tag_15 = True
				Tag_10 = Tag_10 + 1
			Case 2
				''' tutbi2
				Tag_16 = True
				Tag_10 = Tag_10 + 1
			Case 3
				''' eau kar
				Tag_17 = True
				Tag_10 = Tag_10 + 1
			Case 4
				''' soude 1
				Tag_18 = True
				Tag_10 = Tag_10 + 1
			Case 5
				''' purge eau 1
				Tag_11 = True
				Tag_10 = Tag_10 + 1
			Case 6
				''' purge soude 1
				Tag_12 = True
				Tag_10 = Tag_10 + 1
			Case 7
				''' purge eau 2
				Tag_13 = True
				Tag_10 = Tag_10 + 1
			Case 8
				''' purge soude2
				Tag_14 = True
				Tag_10 = Tag_10 + 1
			Case 9
				''' rincage
				Tag_27 = Tag_27 - 10 '' 'info ide1
				Tag_28 = Tag_28 - 10 '' 'info ideb
				Tag_20 = True
				Tag_10 = Tag_10 + 1
			Case 10
				''' rincage
				Tag_27 = Tag_27 - 10 '' 'info ide1
				Tag_28 = Tag_28 - 10 '' 'info ideb
				Tag_21 = True
				Tag_10 = Tag_10 + 1
			Case 11
				''' rincage
				Tag_27 = Tag_27 - 10 '' 'info ide1
				Tag_28 = Tag_28 - 10 '' 'info ideb
				Tag_22 = True
				Tag_10 = Tag_10 + 1
			Case 12
				''' rincage
				Tag_27 = Tag_27 - 10 '' 'info ide1
				Tag_28 = Tag_28 - 10 '' 'info ideb
				Tag_23 = True
				Tag_10 = Tag_10 + 1
			Case 13
				''' preparation neutralisation
				Tag_25 = True '' 'sformig1
				Tag_29 = True '' 'tps1
				Tag_10 = Tag_10 + 1
			Case 14
				''' preparation neutralisation
				Tag_26 = True '' 'sformig2
				Tag_30 = True '' 'tps2
				Tag_10 = Tag_10 + 1
			Case 15
				Tag_24 = False '' 'neutrig
				Tag_25 = False '' 'sformig1
				Tag_26 = False '' 'sformig2
				Tag_10 = Tag_10 + 1
			Case 16
				Tag_31 = True '' 'purgei
				Tag_10 = Tag_10 + 1
			Case 17
				Tag_31 = False '' 'purgei
				Tag_10 = Tag_10 + 1
			Case 18
				Tag_31 = True '' 'purgei
				' Steps 18 and 20 raise Tag_32 from 479 to 499, and nothing lowers it again before
				' step 0.
				Tag_32 = Tag_32 + 10 '' 'info pmin
				Tag_26 = True '' 'sformig2
				Tag_10 = Tag_10 + 1
			Case 19
				Tag_31 = False '' 'purgei
				Tag_10 = Tag_10 + 1
			Case 20
				Tag_31 = True '' 'purgei
				Tag_32 = Tag_32 + 10 '' 'info pmin
				Tag_26 = False '' 'sformig2
				Tag_25 = True '' 'sformig1
				Tag_10 = Tag_10 + 1
			Case 21
				Tag_31 = False '' 'purgei
				Tag_24 = True '' 'neutrig
				Tag_25 = False '' 'sformig1
				Tag_26 = False '' 'sformig2
				Tag_10 = Tag_10 + 1
			Case 22
				' The rinse outputs switch off in reverse order, Tag_23 first and Tag_20 last.
				Tag_27 = Tag_27 + 10 '' 'info ide1
				Tag_28 = Tag_28 + 10 '' 'info ideb
				Tag_23 = False '' 'SOURIN1
				Tag_10 = Tag_10 + 1
			Case 23
				Tag_27 = Tag_27 + 10 '' 'info ide1
				Tag_28 = Tag_28 + 10 '' 'info ideb
				Tag_22 = False '' 'SOURIN1
				Tag_10 = Tag_10 + 1
			Case 24
				Tag_27 = Tag_27 + 10 '' 'info ide1
				Tag_28 = Tag_28 + 10 '' 'info ideb
				Tag_21 = False '' 'SOURIN1
				Tag_10 = Tag_10 + 1
			Case 25
				Tag_27 = Tag_27 + 10 '' 'info ide1
				Tag_28 = Tag_28 + 10 '' 'info ideb
				Tag_20 = False '' 'SOURIN1
				Tag_10 = Tag_10 + 1
			Case 26
				' Tags 14 to 11 and then 18 to 15 switch off in the reverse of the order steps 1
				' to 8 switched them on.
				Tag_29 = False '' 'tps1
				Tag_30 = False '' 'tps2
				Tag_14 = False '' 'PSOIR3
				Tag_10 = Tag_10 + 1
			Case 27
				Tag_13 = False '' 'PSOIR1
				Tag_10 = Tag_10 + 1
			Case 28
				Tag_12 = False '' 'PSOIR3
				Tag_10 = Tag_10 + 1
			Case 29
				Tag_11 = False '' 'PSOIR1
				Tag_10 = Tag_10 + 1
			Case 30
				Tag_18 = False '' 'SOUDEI1
				Tag_10 = Tag_10 + 1
			Case 31
				Tag_17 = False '' 'LASAR1
				Tag_10 = Tag_10 + 1
			Case 32
				Tag_16 = False '' 'LASAR1
				Tag_10 = Tag_10 + 1
			Case 33
				Tag_15 = False '' 'DULSYP
				Tag_10 = Tag_10 + 1
			Case 34
				Tag_33 = True '' 'vi_eva
				Tag_10 = Tag_10 + 1
			Case 35
				Tag_34 = True '' 'clapete 11
				Tag_10 = Tag_10 + 1
			Case 36
				' Tag_35 pulses twice while Tag_33 and Tag_34 stay on, and those two close only
				' afterwards.
				Tag_35 = True '' 'pompe 11
				Tag_10 = Tag_10 + 1
			Case 37
				Tag_35 = False '' 'pompe 11
				Tag_10 = Tag_10 + 1
			Case 38
				Tag_35 = True '' 'pompe 11
				Tag_10 = Tag_10 + 1
			Case 39
				Tag_35 = False '' 'pompe 11
				Tag_10 = Tag_10 + 1
			Case 40
				Tag_34 = False '' 'clapete 11
				Tag_10 = Tag_10 + 1
			Case 41
				Tag_33 = False '' 'vi_eva
				Tag_10 = Tag_10 + 1
			Case 42
				Tag_10 = 0
		End Select
		
	End Sub
End Class
