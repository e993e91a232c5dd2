''' <summary>
''' Bit flags describing a position. There are twelve single bits, from 1 to 2048, plus S_Init as 0
''' for no flags and many ready-made Or combinations. Readable aliases then name each bit. Values
''' are tested with And against a bit; a result other than 0 means the flag is set.
''' </summary>
Public Enum TypEvrovanPositionKennung
	S_E = 1
	S_O = 2
	S_B = 4
	S_V = 8
	S_A = 16
	S_P = 32
	S_L = 64
	S_I = 128
	S_D = 256
	S_F = 512
	S_K = 1024
	S_U = 2048

	''' <summary>
	''' Zero has no bits, so And with it is always 0; test for S_Init with = instead.
	''' </summary>
	S_Init = 0

	''' <summary>
	''' Every combination that contains S_O or S_D also contains S_B. None joins S_E with S_B, and
	''' none has both S_V and S_A.
	''' </summary>
	S_BO = S_B Or S_O ' 6
	S_BK = S_B Or S_K ' 1028
	''' <summary>
	''' Worked value: S_B 4 + S_K 1024 + S_D 256 = 1284.
	''' </summary>
	S_BKD = S_B Or S_K Or S_D
	S_BKO = S_B Or S_K Or S_O
	S_BKL = S_B Or S_K Or S_L
	S_BKDL = S_B Or S_K Or S_D Or S_L
	S_BKOL = S_B Or S_K Or S_O Or S_L

	''' <summary>
	''' S_E 1 + S_K 1024 = 1025.
	''' </summary>
	S_EK = S_E Or S_K
	S_EKL = S_E Or S_K Or S_L
	S_KL = S_K Or S_L
	S_KP = S_K Or S_P
	S_BKF = S_B Or S_K Or S_F
	S_BKDF = S_B Or S_K Or S_D Or S_F
	S_BKOF = S_B Or S_K Or S_O Or S_F
	S_BKLF = S_B Or S_K Or S_L Or S_F
	S_BKDLF = S_B Or S_K Or S_D Or S_L Or S_F
	S_BKOLF = S_B Or S_K Or S_O Or S_L Or S_F
	S_EKF = S_E Or S_K Or S_F
	S_EKLF = S_E Or S_K Or S_L Or S_F
	S_KLF = S_K Or S_L Or S_F
	S_KPF = S_K Or S_P Or S_F
	S_KPFL = S_K Or S_P Or S_F Or S_L
	''' <summary>
	''' 1024 + 32 + 512 + 64 + 128 = 1760.
	''' </summary>
	S_KPFLI = S_K Or S_P Or S_F Or S_L Or S_I

	''' <summary>
	''' Operand order doesn't matter: S_BFL below is written F Or L Or B and still equals 4 + 512 +
	''' 64 = 580.
	''' </summary>
	S_BF = S_B Or S_F
	S_BFD = S_B Or S_F Or S_D
	S_BOF = S_B Or S_O Or S_F
	S_BOVF = S_B Or S_O Or S_V Or S_F
	S_BOAF = S_B Or S_O Or S_A Or S_F
	S_BVF = S_B Or S_V Or S_F
	S_BAF = S_B Or S_A Or S_F
	S_LF = S_L Or S_F
	S_BFL = S_F Or S_L Or S_B
	S_BFDL = S_F Or S_L Or S_B Or S_D
	S_BOFL = S_B Or S_O Or S_F Or S_L
	S_BOVFL = S_B Or S_O Or S_V Or S_F Or S_L
	S_BOAFL = S_B Or S_O Or S_A Or S_F Or S_L
	S_BVFL = S_B Or S_V Or S_F Or S_L
	S_BAFL = S_B Or S_A Or S_F Or S_L
	S_BFLI = S_B Or S_F Or S_L Or S_I
	S_BFDLI = S_B Or S_F Or S_L Or S_I Or S_D
	S_BOFLI = S_B Or S_O Or S_F Or S_L Or S_I
	S_BOVFLI = S_B Or S_O Or S_V Or S_F Or S_L Or S_I
	S_BOAFLI = S_B Or S_O Or S_A Or S_F Or S_L Or S_I
	S_BVFLI = S_B Or S_V Or S_F Or S_L Or S_I
	S_BAFLI = S_B Or S_A Or S_F Or S_L Or S_I

	S_EF = S_E Or S_F
	S_EVF = S_E Or S_V Or S_F
	S_EAF = S_E Or S_A Or S_F
	S_EFL = S_E Or S_F Or S_L
	S_EVFL = S_E Or S_V Or S_F Or S_L
	S_EAFL = S_E Or S_A Or S_F Or S_L
	S_EFLI = S_E Or S_F Or S_L Or S_I
	S_EVFLI = S_E Or S_V Or S_F Or S_L Or S_I
	S_EAFLI = S_E Or S_A Or S_F Or S_L Or S_I

	S_PF = S_P Or S_F
	S_IF = S_I Or S_F

	S_VF = S_V Or S_F
	S_AF = S_A Or S_F
	S_PFL = S_P Or S_F Or S_L
	S_IFL = S_I Or S_F Or S_L

	S_VFL = S_V Or S_F Or S_L
	S_AFL = S_A Or S_F Or S_L

	S_PIF = S_P Or S_I Or S_F
	S_VIF = S_V Or S_I Or S_F

	S_PIFL = S_P Or S_I Or S_F Or S_L

	S_PVFL = S_P Or S_V Or S_F Or S_L
	S_PAFL = S_P Or S_A Or S_F Or S_L

	S_VK = S_V Or S_K
	S_AK = S_A Or S_K
	S_BV = S_B Or S_V
	''' <summary>
	''' Letters in the name need not follow bit order: S_BVIO is 4 + 8 + 128 + 2 = 142.
	''' </summary>
	S_BVIO = S_B Or S_V Or S_I Or S_O
	S_BVO = S_B Or S_V Or S_O
	S_BA = S_B Or S_A
	S_BAO = S_B Or S_A Or S_O


	S_PV = S_P Or S_V
	S_PA = S_P Or S_A
	S_EL = S_E Or S_L

	S_BL = S_B Or S_L
	S_BLO = S_B Or S_L Or S_O
	S_VL = S_V Or S_L
	S_BVL = S_B Or S_V Or S_L
	S_BVLO = S_B Or S_V Or S_L Or S_O
	S_AL = S_A Or S_L
	S_BAL = S_B Or S_A Or S_L
	S_BALO = S_B Or S_A Or S_L Or S_O

	S_PVL = S_P Or S_V Or S_L
	S_PAL = S_P Or S_A Or S_L

	S_EI = S_E Or S_I


	S_BI = S_B Or S_I
	S_BIO = S_B Or S_I Or S_O
	S_IV = S_I Or S_V
	S_BIV = S_B Or S_I Or S_V
	S_AI = S_A Or S_I
	S_BIA = S_B Or S_I Or S_A
	S_BIAO = S_B Or S_I Or S_A Or S_O

	S_PI = S_P Or S_I
	S_PIV = S_P Or S_I Or S_V
	S_PIA = S_P Or S_I Or S_A

	S_IL = S_I Or S_L
	S_EIL = S_E Or S_I Or S_L
	S_BIL = S_B Or S_I Or S_L
	S_BILO = S_B Or S_I Or S_L Or S_O
	S_VIL = S_V Or S_I Or S_L
	S_BIVL = S_B Or S_I Or S_V Or S_L
	S_BIVLO = S_B Or S_I Or S_V Or S_L Or S_O
	S_AIL = S_A Or S_I Or S_L
	S_BAIL = S_B Or S_A Or S_I Or S_L
	S_BAILO = S_B Or S_A Or S_I Or S_L Or S_O

	S_PIL = S_P Or S_I Or S_L
	S_PVIL = S_P Or S_V Or S_I Or S_L
	S_PAIL = S_P Or S_A Or S_I Or S_L


	S_PL = S_P Or S_L


	''' <summary>
	''' 4 + 256 = 260.
	''' </summary>
	S_BD = S_B Or S_D
	S_BVD = S_B Or S_V Or S_D
	S_BAD = S_B Or S_A Or S_D

	S_BLD = S_B Or S_L Or S_D
	S_BVLD = S_B Or S_V Or S_L Or S_D
	S_BALD = S_B Or S_A Or S_L Or S_D

	S_BID = S_B Or S_I Or S_D
	S_BIVD = S_B Or S_I Or S_V Or S_D
	S_BIAD = S_B Or S_I Or S_A Or S_D

	S_BILD = S_B Or S_I Or S_L Or S_D
	S_BIVLD = S_B Or S_I Or S_V Or S_L Or S_D
	S_BAILD = S_B Or S_A Or S_I Or S_L Or S_D

	''' <summary>
	''' Aliases share values with S_ members, so Enum.ToString or GetName may return either name for
	''' a value; compare values, not names. With no Flags attribute, a value that has no member,
	''' such as S_E Or S_U = 2049, formats as a bare number.
	''' </summary>
	[Normal] = S_Init
	PaketEnde = S_E
	PaketOhneEinzelartikel = S_O
	PaketAnfang = S_B
	Eventual = S_V
	Alternativ = S_A
	Pauschal = S_P
	LangtextAusgeben = S_L
	Ignorieren = S_I
	PaketMitDetails = S_D
	Fixpreis = S_F
	OhneVerrechnung = S_K
	''' <summary>
	''' No combination in this enum includes S_U (2048).
	''' </summary>
	UnterpositionenImmerAusgeben = S_U

End Enum
