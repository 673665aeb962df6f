Module transactions

    Dim last_trx_no As Double = 0

    ''' <summary>
    ''' Number of a new gifttrxn row: the time to the millisecond, yyMMddHHmmssfff, 15 digits, so
    ''' it is written in full into the insert's text. A second number in the same millisecond
    ''' takes the next free one.
    ''' </summary>
    Public Function make_trx_no() As Double
        make_trx_no = CDbl(DateTime.Now.ToString("yyMMddHHmmssfff"))
        If make_trx_no <= last_trx_no Then
            make_trx_no = last_trx_no + 1
        End If
        last_trx_no = make_trx_no
    End Function

    ''' <summary>
    ''' A card reader types track 1 of the stripe, %B&lt;card number&gt;^&lt;NAME&gt;^&lt;data&gt;?. The card
    ''' number is the text before the first "^", less the leading "%B".
    ''' </summary>
    Public Function parse_card(ByVal swipe As String) As String
        parse_card = swipe.Split("^"c)(0)
        If parse_card.StartsWith("%B") Then
            parse_card = parse_card.Substring(2)
        End If
    End Function

End Module
