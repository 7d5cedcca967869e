' Holds figures about a partner that callers set through properties and public fields, and derives
' summaries from them. PartnerCreditInfo keeps credit and debt amounts split into before and after
' parts and turns them into whole-number debt percentages. PartnerSellInfo keeps twelve values, M0
' to M11, and gives their minimum, maximum, sum and average. Each class has a single constructor
' taking a validity flag, so callers must supply it on creation.
Namespace NETCore.Partneri
    Public Class PartnerCreditInfo

        Private iCreditBefore As Double = 0
        Private iCreditAfter As Double = 0
        Property CreditBefore() As Double
            Get
                Return iCreditBefore
            End Get
            Set(ByVal value As Double)
                iCreditBefore = value
            End Set
        End Property

        Property CreditAfter() As Double
            Get
                Return iCreditAfter
            End Get
            Set(ByVal value As Double)
                iCreditAfter = value
            End Set
        End Property

        ''' <summary>
        ''' Sum of both credit parts, used as the base for PercentageDebts.
        ''' </summary>
        ReadOnly Property CreditTotal() As Double
            Get
                Return iCreditAfter + CreditBefore
            End Get
        End Property

        Private iDebtsBefore As Double = 0
        Property DebtsBefore() As Double
            Get
                Return iDebtsBefore
            End Get
            Set(ByVal value As Double)
                iDebtsBefore = value
            End Set
        End Property

        Private iDebtsAfter As Double = 0
        Property DebtsAfter() As Double
            Get
                Return iDebtsAfter
            End Get
            Set(ByVal value As Double)
                iDebtsAfter = value
            End Set
        End Property

        Private iDebstWOInvoice As Double = 0
        Property DebstWOInvoice() As Double
            Get
                Return iDebstWOInvoice
            End Get
            Set(ByVal value As Double)
                iDebstWOInvoice = value
            End Set
        End Property

        ''' <summary>
        ''' Share of total credit taken by all debts, including those without an invoice, rounded to
        ''' a whole number by CInt. Example: credits 600 and 400 give 1000 and debts 100 + 150 + 50
        ''' give 300, so 100 / 1000 * 300 = 30. A zero credit total returns 0 instead of dividing by
        ''' zero.
        ''' </summary>
        ReadOnly Property PercentageDebts() As Integer
            Get
                If CreditTotal = 0 Then Return 0
                Return CInt(Val(100 / CreditTotal * (iDebtsBefore + iDebtsAfter + iDebstWOInvoice)))
            End Get
        End Property

        ''' <summary>
        ''' Same ratio limited to the after parts: credit after 400 with debts after 100 gives 25.
        ''' Debts before and debts without an invoice are ignored here, and zero credit after
        ''' returns 0.
        ''' </summary>
        ReadOnly Property PercentageDebtsAfter() As Integer
            Get
                If iCreditAfter = 0 Then Return 0
                Return CInt(Val(100 / iCreditAfter * iDebtsAfter))
            End Get
        End Property


        ''' <summary>
        ''' Set only by the constructor and read through Valid; nothing in the class changes it
        ''' afterwards.
        ''' </summary>
        Private iValid As Boolean = False
        Sub New(ByVal Valid As Boolean)
            iValid = Valid
        End Sub
        ReadOnly Property Valid() As Boolean
            Get
                Return iValid
            End Get
        End Property
    End Class
    Public Class PartnerSellInfo
        Private iValid As Boolean
        ''' <summary>
        ''' Public fields rather than properties, so callers write M0 to M11 directly; each starts
        ''' at 0.
        ''' </summary>
        Public M0 As Double = 0
        Public M1 As Double = 0
        Public M2 As Double = 0
        Public M3 As Double = 0
        Public M4 As Double = 0
        Public M5 As Double = 0
        Public M6 As Double = 0
        Public M7 As Double = 0
        Public M8 As Double = 0
        Public M9 As Double = 0
        Public M10 As Double = 0
        Public M11 As Double = 0
        Sub New(ByVal Valid As Boolean)
            iValid = Valid
        End Sub
        ReadOnly Property MinValue() As Double
            Get
                ' Starts at 99999999 and keeps any smaller value. Because every field starts at 0,
                ' fields left unset pull the minimum to 0 unless some value is negative. A value
                ' above 99999999 can never become the minimum, so twelve such values return
                ' 99999999 itself.
                Dim ret As Double = 99999999
                If M0 < ret Then
                    ret = M0
                End If
                If M1 < ret Then
                    ret = M1
                End If
                If M2 < ret Then
                    ret = M2
                End If
                If M3 < ret Then
                    ret = M3
                End If
                If M4 < ret Then
                    ret = M4
                End If
                If M5 < ret Then
                    ret = M5
                End If
                If M6 < ret Then
                    ret = M6
                End If
                If M7 < ret Then
                    ret = M7
                End If
                If M8 < ret Then
                    ret = M8
                End If
                If M9 < ret Then
                    ret = M9
                End If
                If M10 < ret Then
                    ret = M10
                End If
                If M11 < ret Then
                    ret = M11
                End If


                Return ret
            End Get
        End Property
        ReadOnly Property MaxValue() As Double
            Get
                ' Mirror of MinValue starting from -99999999: unset fields push the maximum up to
                ' 0 unless some value is positive, and values below -99999999 are never picked.
                Dim ret As Double = -99999999
                If M0 > ret Then
                    ret = M0
                End If
                If M1 > ret Then
                    ret = M1
                End If
                If M2 > ret Then
                    ret = M2
                End If
                If M3 > ret Then
                    ret = M3
                End If
                If M4 > ret Then
                    ret = M4
                End If
                If M5 > ret Then
                    ret = M5
                End If
                If M6 > ret Then
                    ret = M6
                End If
                If M7 > ret Then
                    ret = M7
                End If
                If M8 > ret Then
                    ret = M8
                End If
                If M9 > ret Then
                    ret = M9
                End If
                If M10 > ret Then
                    ret = M10
                End If
                If M11 > ret Then
                    ret = M11
                End If

                Return ret
            End Get
        End Property
        ReadOnly Property Avg() As Double
            Get
                ' Always divides by 12, so fields left at 0 count as entries: a Sum of 1200 gives
                ' 100 whether one field or all twelve hold it.
                Return (Sum / 12)
            End Get
        End Property
        ReadOnly Property Sum() As Double
            Get
                ' Adds all twelve fields in order from M0 to M11; unset fields add 0.
                Dim ret As Double = 0
                ret += M0
                ret += M1
                ret += M2
                ret += M3
                ret += M4
                ret += M5
                ret += M6
                ret += M7
                ret += M8
                ret += M9
                ret += M10
                ret += M11
                Return ret
            End Get
        End Property
    End Class

End Namespace
