Option Strict On
Imports ObveVik.Mod_TabCodiciIva


''' <summary>
''' Converts amounts between net and VAT-inclusive using the rate that SQL_RicavaAliqIva returns for
''' a VAT code id, so each call performs a lookup.
''' </summary>
Module Modulo_IvaPredefinita

    ''' <summary>
    ''' Removes VAT from a gross price: at 22%, 122 gives 100 × 122 / 122 = 100. The result is not
    ''' rounded here.
    ''' </summary>
    Public Function scorporoIVA(przIvato As Decimal, intIDCodiveIva As Integer) As Decimal
        Dim dblAliq_Iva As Decimal = SQL_RicavaAliqIva(intIDCodiveIva)
        scorporoIVA = (100 * przIvato) / (100 + dblAliq_Iva)
    End Function


    ''' <summary>
    ''' Returns only the tax part, unrounded and boxed as Object: 100 at 22% gives 22.
    ''' </summary>
    Public Function CalcoloIVAApplicata(przNoIVA As Decimal, intIDCodiveIva As Integer) As Object
        Dim dblValore As Decimal
        Dim dblAliq_Iva As Decimal = SQL_RicavaAliqIva(intIDCodiveIva)

        dblValore = (przNoIVA * dblAliq_Iva) / 100
        CalcoloIVAApplicata = dblValore


    End Function

    Public Function CalcoloIVA(przNoIVA As Decimal, intIDCodiceIva As Integer) As Decimal

        Dim dblValore As Decimal
        Dim dblValIvato As Decimal
        Dim dblAliq_Iva As Decimal = SQL_RicavaAliqIva(intIDCodiceIva)

        dblValore = (przNoIVA * dblAliq_Iva) / 100
        dblValIvato = przNoIVA + dblValore
        ' Rounds half away from zero to SQL_intNumDecPrz() decimals: 100 at 22% gives 122.00 with
        ' two decimals.
        CalcoloIVA = Math.Round(dblValIvato, SQL_intNumDecPrz(), MidpointRounding.AwayFromZero)

    End Function

End Module
