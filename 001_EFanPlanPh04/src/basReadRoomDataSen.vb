' Declares one public flag shared across the partial module basReadRoomDataSen.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module basReadRoomDataSen

	''' <summary>
	''' Public, so other modules can read or reset it; starts at zero.
	''' </summary>
	Public mintJudge_flg As Short 'データ抽出ループを抜けるフラグ

End Module
