' Holds global coefficient tables and a routine that fills them with fixed values. Most tables are
' arrays of small structures with bounds 0 to 2. cls_bbkeisu assigns entries 0 and 1 of the groups
' it covers and leaves entry 2 at the Double default of 0. Every field reads 0 until the routine
' runs. All of its assignments are constants, so calling it again restores the same values.
Option Strict Off
Option Explicit On 
Module Module4
	
	Public bb_katu1(2) As bks_katu
	Public bb_katu2(2) As bks_katu
	Public bb_tento(2) As bks_ten
	Public bb_siji(2) As bks_sj
	Public bb_siji2(2) As bks_sj2
    ''' <summary>
    ''' Declared with bks_sj2, the same type as bb_siji2, so it exposes S, r, M and b; bks_sj3 below
    ''' has an identical layout.
    ''' </summary>
    Public bb_siji3(2) As bks_sj2
    Public bb_tansi(2) As bks_tns
	Public bb_send1(2) As bks_sn1
	Public bb_send2(2) As bks_sn2
	Public bb_nuke(2) As bks_nuke
	Public bb_nork(2) As bks_ork
	''' <summary>
	''' Bounded by M_BLK rather than 2. cls_bbkeisu assigns none of bb_blk, bb_cdm or bb_etc, so
	''' they keep zero values until they are set.
	''' </summary>
	Public bb_blk(M_BLK) As bks_block
	Public bb_cdm(2) As bks_cdm
	Public bb_etc(2) As bks_etc
	'
	Structure bks_katu
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
	End Structure
	'
	Structure bks_ten
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
    End Structure
	'
	Structure bks_sj
        Dim suna As Double '砂質土
        Dim nendo As Double '粘性土
    End Structure
	'
	Structure bks_sj2
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
		Dim b As Double 'バランス係数
	End Structure
	Structure bks_sj3
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
		Dim b As Double 'バランス係数
	End Structure
	'
	Structure bks_tns
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
	End Structure
	'
	Structure bks_sn1
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
	End Structure
	'
	Structure bks_sn2
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
	End Structure
	'
	Structure bks_nuke
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
	End Structure
	'
	Structure bks_ork
		Dim S As Double '影響値
		Dim r As Double '低減係数
		Dim M As Double '増大係数
	End Structure
	'
	Structure bks_block
		Dim eizoku As Double '継手工
		Dim hendou As Double '変断面工
	End Structure
	'
	Structure bks_cdm
		Dim cdm1 As Double
		Dim cdm2 As Double
	End Structure
	Structure bks_etc
		Dim jsk As Double
		Dim etch As Double
		Dim etcv As Double
		Dim Pw As Double
		Dim Pdw As Double
		Dim ri As Double
		Dim quc As Double
	End Structure
	'========================================
    Sub cls_bbkeisu()
        '========================================
        bb_katu1(0).r = 0.9
        ' In each group where r and S are set, index 1 holds r = 1.0 and S = 1.0, while index 0
        ' holds the other value; for example, bb_katu1 has r 0.9 and S 1.09 at index 0 against 1.0
        ' and 1.0 at index 1.
        bb_katu1(1).r = 1.0#

        bb_katu1(0).S = 1.09
        bb_katu1(1).S = 1.0#

        bb_katu1(0).M = 1.0#
        bb_katu1(1).M = 1.0#
        '==
        bb_katu2(0).r = 0.91
        bb_katu2(1).r = 1.0#

        bb_katu2(0).S = 1.1
        bb_katu2(1).S = 1.0#

        bb_katu2(0).M = 1.0#
        bb_katu2(1).M = 1.0#
        '=========================================================
        bb_tento(0).r = 0.97
        bb_tento(1).r = 1.0#

        bb_tento(0).S = 1.18
        bb_tento(1).S = 1.0#

        bb_tento(0).M = 1.0#
        ' Here M differs between the entries, with 1.0 at index 0 and 1.1 at index 1, the reverse
        ' of the r and S pattern.
        bb_tento(1).M = 1.1
        '==============================================
        bb_siji(0).suna = 2.5
        ' Only index 0 of bb_siji is assigned, so bb_siji(1) and bb_siji(2) keep 0 in both fields.
        bb_siji(0).nendo = 1.5

        '===================================================================
        bb_siji2(0).r = 0.49
        bb_siji2(1).r = 1.0#

        bb_siji2(0).S = 1.15
        bb_siji2(1).S = 1.0#

        bb_siji2(0).M = 1.0#
        bb_siji2(1).M = 1.0#

        bb_siji2(0).b = 1.0#
        ' In this group only b is larger at index 1 (1.5) than at index 0 (1.0).
        bb_siji2(1).b = 1.5

        '==============================================
        bb_siji3(0).r = 1.0#
        ' Only r, S and b are assigned for bb_siji3, each with the same value at indices 0 and 1.
        bb_siji3(1).r = 1.0#

        bb_siji3(0).S = 1.0#
        bb_siji3(1).S = 1.0#

        bb_siji3(0).b = 1.5
        bb_siji3(1).b = 1.5

        '===============================================
        bb_tansi(0).r = 0.72
        bb_tansi(1).r = 1.0#

        bb_tansi(0).S = 1.33
        bb_tansi(1).S = 1.0#

        bb_tansi(0).M = 1.0#
        bb_tansi(1).M = 1.5
        '------------------------------------------------
        bb_send1(0).r = 1.0#
        bb_send1(1).r = 1.0#

        bb_send1(0).S = 1.0#
        bb_send1(1).S = 1.0#

        ' For bb_send1 and bb_send2 only M varies, 1.8 at index 0 and 1.5 at index 1, with r and S
        ' fixed at 1.0.
        bb_send1(0).M = 1.8
        bb_send1(1).M = 1.5

        bb_send2(0).r = 1.0#
        bb_send2(1).r = 1.0#

        bb_send2(0).S = 1.0#
        bb_send2(1).S = 1.0#

        bb_send2(0).M = 1.8
        bb_send2(1).M = 1.5
        '------------------------------------------------------------
        bb_nuke(0).r = 0.81
        bb_nuke(1).r = 1.0#

        bb_nuke(0).S = 1.04
        bb_nuke(1).S = 1.0#

        bb_nuke(0).M = 1.0#
        bb_nuke(1).M = 1.0#
        '---------------------------------------------------------
        bb_nork(0).r = 1.0#
        ' Every field of bb_nork is 1.0 at both indices, so its two entries are identical.
        bb_nork(1).r = 1.0#
        bb_nork(0).S = 1.0#
        bb_nork(1).S = 1.0#
        bb_nork(0).M = 1.0#
        bb_nork(1).M = 1.0#

    End Sub
End Module
