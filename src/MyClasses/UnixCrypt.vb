' Computes the classic Unix crypt(3) string. Crypt turns the salt into swaps in a copy of the
' expansion table and builds sixteen round subkeys from the low seven bits of each password
' character. It then runs a block of zeros through Encrypt twenty-five times, feeding each output
' into the next pass. Bits are held one per Integer element, so every permutation is a Select over
' a 1-based table. The shared tables are only read, so calls keep no state between them.
Namespace Global.MyClasses

    ''' <summary>
    ''' The traditional DES password hash of Unix password files (crypt(3)): two salt characters
    ''' and eleven of hash, 13 in all, from the first 8 characters of the password.
    ''' </summary>
    Public Class UnixCrypt

        ''' <summary>
        ''' Each character's index is a 6-bit value; the salt is read through this string and the
        ''' hash is written through it.
        ''' </summary>
        Private Const Alphabet As String = "./0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz"

        ' The DES tables of FIPS 46 (1-based bit numbers).
        Private Shared ReadOnly IP As Integer() = T("58 50 42 34 26 18 10 2 60 52 44 36 28 20 12 4 62 54 46 38 30 22 14 6 64 56 48 40 32 24 16 8 57 49 41 33 25 17 9 1 59 51 43 35 27 19 11 3 61 53 45 37 29 21 13 5 63 55 47 39 31 23 15 7")
        Private Shared ReadOnly E As Integer() = T("32 1 2 3 4 5 4 5 6 7 8 9 8 9 10 11 12 13 12 13 14 15 16 17 16 17 18 19 20 21 20 21 22 23 24 25 24 25 26 27 28 29 28 29 30 31 32 1")
        Private Shared ReadOnly P As Integer() = T("16 7 20 21 29 12 28 17 1 15 23 26 5 18 31 10 2 8 24 14 32 27 3 9 19 13 30 6 22 11 4 25")
        Private Shared ReadOnly PC1 As Integer() = T("57 49 41 33 25 17 9 1 58 50 42 34 26 18 10 2 59 51 43 35 27 19 11 3 60 52 44 36 63 55 47 39 31 23 15 7 62 54 46 38 30 22 14 6 61 53 45 37 29 21 13 5 28 20 12 4")
        Private Shared ReadOnly PC2 As Integer() = T("14 17 11 24 1 5 3 28 15 6 21 10 23 19 12 4 26 8 16 7 27 20 13 2 41 52 31 37 47 55 30 40 51 45 33 48 44 49 39 56 34 53 46 42 50 36 29 32")
        Private Shared ReadOnly Shifts As Integer() = T("1 1 2 2 2 2 2 2 1 2 2 2 2 2 2 1")
        ''' <summary>
        ''' Eight boxes of four rows of sixteen, flattened to 512 entries and read at box * 64 + row
        ''' * 16 + col.
        ''' </summary>
        Private Shared ReadOnly S As Integer() = T(
            "14 4 13 1 2 15 11 8 3 10 6 12 5 9 0 7 0 15 7 4 14 2 13 1 10 6 12 11 9 5 3 8 4 1 14 8 13 6 2 11 15 12 9 7 3 10 5 0 15 12 8 2 4 9 1 7 5 11 3 14 10 0 6 13 " &
            "15 1 8 14 6 11 3 4 9 7 2 13 12 0 5 10 3 13 4 7 15 2 8 14 12 0 1 10 6 9 11 5 0 14 7 11 10 4 13 1 5 8 12 6 9 3 2 15 13 8 10 1 3 15 4 2 11 6 7 12 0 5 14 9 " &
            "10 0 9 14 6 3 15 5 1 13 12 7 11 4 2 8 13 7 0 9 3 4 6 10 2 8 5 14 12 11 15 1 13 6 4 9 8 15 3 0 11 1 2 12 5 10 14 7 1 10 13 0 6 9 8 7 4 15 14 3 11 5 2 12 " &
            "7 13 14 3 0 6 9 10 1 2 8 5 11 12 4 15 13 8 11 5 6 15 0 3 4 7 2 12 1 10 14 9 10 6 9 0 12 11 7 13 15 1 3 14 5 2 8 4 3 15 0 6 10 1 13 8 9 4 5 11 12 7 2 14 " &
            "2 12 4 1 7 10 11 6 8 5 3 15 13 0 14 9 14 11 2 12 4 7 13 1 5 0 15 10 3 9 8 6 4 2 1 11 10 13 7 8 15 9 12 5 6 3 0 14 11 8 12 7 1 14 2 13 6 15 0 9 10 4 5 3 " &
            "12 1 10 15 9 2 6 8 0 13 3 4 14 7 5 11 10 15 4 2 7 12 9 5 6 1 13 14 0 11 3 8 9 14 15 5 2 8 12 3 7 0 4 10 1 13 11 6 4 3 2 12 9 5 15 10 11 14 1 7 6 0 8 13 " &
            "4 11 2 14 15 0 8 13 3 12 9 7 5 10 6 1 13 0 11 7 4 9 1 10 14 3 5 12 2 15 8 6 1 4 11 13 12 3 7 14 10 15 6 8 0 5 9 2 6 11 13 8 1 4 10 7 9 5 0 15 14 2 3 12 " &
            "13 2 8 4 6 15 11 1 10 9 3 14 5 0 12 7 1 15 13 8 10 3 7 4 12 5 6 11 0 14 9 2 7 11 4 1 9 12 14 2 0 6 10 13 15 3 5 8 2 1 14 7 4 10 8 13 15 12 9 0 3 5 6 11")

        ''' <summary>
        ''' Splitting drops empty pieces, so extra spaces between numbers do no harm.
        ''' </summary>
        Private Shared Function T(ByVal numbers As String) As Integer()
            Return numbers.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(n) CInt(n)).ToArray
        End Function

        ''' <summary>The hash of password with the given two-character salt, or a random salt when none is given.</summary>
        Public Shared Function Crypt(ByVal password As String, Optional ByVal salt As String = Nothing) As String
            ' An empty or missing salt is replaced by two characters picked at random, so two
            ' calls with the same password then give different results.
            If String.IsNullOrEmpty(salt) Then
                Dim rnd As New Random
                salt = Alphabet(rnd.Next(64)) & Alphabet(rnd.Next(64))
            End If
            ' Only the first two characters count; a one-character salt makes Substring throw.
            salt = salt.Substring(0, 2)

            ' The key: 7 bits of each of the first 8 characters, the eighth bit of each byte unused.
            Dim key(63) As Integer
            ' Characters after the eighth are ignored, and a shorter password leaves the remaining
            ' key bits at 0. Bits 6 down to 0 of each character fill positions i*8 to i*8+6, so
            ' any higher bit is dropped.
            For i As Integer = 0 To Math.Min(8, password.Length) - 1
                For j As Integer = 0 To 6
                    key(i * 8 + j) = (AscW(password(i)) >> (6 - j)) And 1
                Next
            Next
            ' PC1 gathers 56 of the 64 key positions; elements 0 to 27 form one half and 28 to 55
            ' the other.
            Dim cd As Integer() = PC1.Select(Function(b) key(b - 1)).ToArray
            Dim subkeys(15)() As Integer
            For r As Integer = 0 To 15
                For n As Integer = 1 To Shifts(r)
                    ' Rotates each 28-bit half left by one. cd carries over between rounds, so
                    ' each subkey reflects the running total of shifts.
                    cd = cd.Skip(1).Take(27).Concat({cd(0)}).Concat(cd.Skip(29).Take(27)).Concat({cd(28)}).ToArray
                Next
                subkeys(r) = PC2.Select(Function(b) cd(b - 1)).ToArray
            Next

            ' Each salt bit that is set swaps two entries of the expansion table.
            Dim ex As Integer() = CType(E.Clone, Integer())
            ' The first salt character works on entries 0 to 5 and the second on 6 to 11, each set
            ' bit swapping an entry with the one 24 places further on. Example: Alphabet index 5
            ' (binary 000101) swaps entries for j = 0 and j = 2. A character outside Alphabet
            ' gives -1, whose bits are all set, so all six swaps are made.
            For i As Integer = 0 To 1
                Dim v As Integer = Alphabet.IndexOf(salt(i))
                For j As Integer = 0 To 5
                    If ((v >> j) And 1) = 1 Then
                        Dim tmp As Integer = ex(6 * i + j) : ex(6 * i + j) = ex(6 * i + j + 24) : ex(6 * i + j + 24) = tmp
                    End If
                Next
            Next

            ' 25 encryptions of a block of zeros.
            Dim block(63) As Integer
            For n As Integer = 1 To 25
                ' Each pass encrypts the previous result with the same subkeys and expansion
                ' table.
                block = Encrypt(block, subkeys, ex)
            Next

            Dim result As New Text.StringBuilder(salt)
            ' Eleven 6-bit groups need 66 bits; the two past the block's 64 are read as 0, so the
            ' last character comes from bits 60 to 63 followed by two zeros.
            For i As Integer = 0 To 10
                Dim v As Integer = 0
                For j As Integer = 0 To 5
                    Dim b As Integer = i * 6 + j
                    ' Bits are taken most significant first within each group.
                    v = (v << 1) Or If(b < 64, block(b), 0)
                Next
                result.Append(Alphabet(v))
            Next
            Return result.ToString
        End Function

        ''' <summary>
        ''' Encrypts one DES block held as a bit array: the IP permutation, sixteen Feistel rounds
        ''' using the salted expansion, then the inverse permutation.
        ''' </summary>
        Private Shared Function Encrypt(ByVal block As Integer(), ByVal subkeys As Integer()(), ByVal ex As Integer()) As Integer()
            Dim lr As Integer() = IP.Select(Function(b) block(b - 1)).ToArray
            Dim l As Integer() = lr.Take(32).ToArray, r As Integer() = lr.Skip(32).ToArray
            For round As Integer = 0 To 15
                Dim k As Integer() = subkeys(round)
                ' Builds 48 bits: each expansion entry picks a bit of the right half, which is
                ' XORed with the matching subkey bit.
                Dim x As Integer() = ex.Select(Function(b, i) r(b - 1) Xor k(i)).ToArray
                Dim f(31) As Integer
                For box As Integer = 0 To 7
                    Dim o As Integer = box * 6
                    ' The outer bits of each 6-bit group give the row and the middle four give the
                    ' column. Example: bits 1 0 1 1 0 1 give row 3 and column 6.
                    Dim row As Integer = x(o) * 2 + x(o + 5)
                    Dim col As Integer = x(o + 1) * 8 + x(o + 2) * 4 + x(o + 3) * 2 + x(o + 4)
                    Dim v As Integer = S(box * 64 + row * 16 + col)
                    For j As Integer = 0 To 3
                        f(box * 4 + j) = (v >> (3 - j)) And 1
                    Next
                Next
                ' The new right half is the old left half XOR the S-box output permuted by P; the
                ' old right half becomes the new left.
                Dim newR As Integer() = P.Select(Function(b, i) l(i) Xor f(b - 1)).ToArray
                l = r : r = newR
            Next
            ' The halves are swapped before the final permutation, the inverse of IP.
            Dim pre As Integer() = r.Concat(l).ToArray
            Dim output(63) As Integer
            For i As Integer = 0 To 63
                ' Scattering through IP, rather than gathering, applies its inverse.
                output(IP(i) - 1) = pre(i)
            Next
            Return output
        End Function

    End Class

End Namespace
