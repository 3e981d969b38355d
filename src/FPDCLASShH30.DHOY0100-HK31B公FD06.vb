Option Strict Off
Option Explicit On

Partial Public Class FPDCLASShH30

#Region "出力"
    ' 交換ファイルの出力。ファイル名を持つ呼出しがそのファイルの全表を書く。ファイル名のない呼出し(区切り)は何もしない。
    Public Function DHOY0100(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Puts the fixed file code "HNK0010" first and drops NENDO2, so 出力 receives code, NENDO,
        ' PATH, TCD, HCD in that order. NENDO and PATH are both String, so swapping them in any of
        ' these wrappers would still compile and would hand 出力 a year value as the path.
        Return 出力("HNK0010", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0600(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Same forwarding shape as DHOY0100, with code "HNK0060". DHOY0610 and DHOY0620 further
        ' down use the neighbouring codes "HNK0061" and "HNK0062". Keep the three literals
        ' distinct when adding another 06-numbered output.
        Return 出力("HNK0060", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY081F01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' First of thirteen members, DHOY081F01 to DHOY081F13, that take no PATH and return True
        ' without calling anything. In the 081F run only DHOY081F14 reaches 出力, so calling the
        ' whole run in order produces a single output call, at its end.
        Return True : End Function
    Public Function DHOY081F02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Ignores all four arguments and cannot fail, so a caller that stops on the first False
        ' result never stops here.
        Return True : End Function
    Public Function DHOY081F03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F04(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F05(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F06(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F07(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Same as its neighbours: the Boolean is a constant True, not the outcome of any work.
        Return True : End Function
    Public Function DHOY081F08(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F09(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last member of the run without a PATH parameter; DHOY081F14 is the first place where an
        ' output location can be supplied for this group.
        Return True : End Function
    Public Function DHOY081F14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' The only 出力 call for the 081F run, with code "HNK0814". Its FZ counterpart DHOY081FZ14
        ' passes "HNK0815", so the F and FZ files of this group differ only in the final digit of
        ' the code.
        Return 出力("HNK0814", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY081FZ01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' FZ01 to FZ12 copy the F-run pattern. Each takes no PATH, returns True and leaves the
        ' file to DHOY081FZ14, so twelve constant-True steps come before the one real call.
        Return True : End Function
    Public Function DHOY081FZ02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ04(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ05(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ06(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Returns True; none of NENDO, NENDO2, TCD or HCD is read.
        Return True : End Function
    Public Function DHOY081FZ07(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ08(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ09(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY081FZ12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last of the twelve constant-True FZ members; the next member in the file is the one that
        ' carries PATH.
        Return True : End Function
    Public Function DHOY081FZ14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Forwards to 出力 under "HNK0815". As in DHOY081F14, NENDO2 is discarded and the other four
        ' values keep the order 出力 expects.
        Return 出力("HNK0815", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0801(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Group-level code "HNK0810" ends in 0, while the run codes end in 4 and, where an FZ run
        ' exists, 5. The same endings recur for 082 (HNK0820, HNK0824, HNK0825), 083 (HNK0830,
        ' HNK0834), 084 and the 09x groups, which lets a method be matched to its code when adding
        ' a new group.
        Return 出力("HNK0810", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY082F01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Start of the 082F run. F01 to F12 return True without calling anything, and DHOY082F13,
        ' not F14 as in the 081 group, is the member that calls 出力.
        Return True : End Function
    Public Function DHOY082F02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F04(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F05(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F06(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Constant True; like every member of this run it has no PATH parameter.
        Return True : End Function
    Public Function DHOY082F07(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F08(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F09(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last constant-True member of the 082F run; the very next method takes PATH and performs
        ' the call.
        Return True : End Function
    Public Function DHOY082F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 出力 with "HNK0824". This run ends at F13 while the 081 run ends at F14, so the
        ' terminating member's number differs between groups and has to be looked up here rather
        ' than assumed.
        Return 出力("HNK0824", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY082FZ01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Thirteen members, FZ01 to FZ13, all return True before DHOY082FZ14 reaches 出力, one more
        ' constant-True step than the 081 FZ run has.
        Return True : End Function
    Public Function DHOY082FZ02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ04(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ05(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ06(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ07(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Returns True without reading its arguments.
        Return True : End Function
    Public Function DHOY082FZ08(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ09(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY082FZ13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last of the thirteen; its result is always True, so a check on it is never decisive.
        Return True : End Function
    Public Function DHOY082FZ14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' "HNK0825" pairs with "HNK0824" just as HNK0815 pairs with HNK0814. All four wrappers
        ' pass NENDO, PATH, TCD and HCD unchanged and in the same order.
        Return 出力("HNK0825", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0802(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Group-level code "HNK0820", the 082 counterpart of DHOY0801's "HNK0810".
        Return 出力("HNK0820", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY083F01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' The 083 group has nine constant-True members, F01 to F09, and reaches 出力 at F10. No FZ
        ' members exist for 083, so HNK0834 and HNK0830 are its only codes.
        Return True : End Function
    Public Function DHOY083F02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY083F03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY083F04(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY083F05(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY083F06(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Returns True unconditionally.
        Return True : End Function
    Public Function DHOY083F07(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY083F08(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY083F09(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last constant-True member before DHOY083F10.
        Return True : End Function
    Public Function DHOY083F10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0834": the digit after 083 is 4, the same run digit used by HNK0814 and
        ' HNK0824.
        Return 出力("HNK0834", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0803(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Group-level code "HNK0830", passed with the same argument order as every other 出力
        ' wrapper.
        Return 出力("HNK0830", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY084F01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' The 084 group has the same shape as 083: nine members, F01 to F09, return True and F10
        ' is the one that calls 出力.
        Return True : End Function
    Public Function DHOY084F02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY084F03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY084F04(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY084F05(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY084F06(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Returns True without side effects visible here.
        Return True : End Function
    Public Function DHOY084F07(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY084F08(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY084F09(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Final constant-True member of the 084 run.
        Return True : End Function
    Public Function DHOY084F10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0844" continues the numbering of HNK0814, HNK0824 and HNK0834, one per 08x
        ' group.
        Return 出力("HNK0844", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0804(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0840", the group-level file of 084.
        Return 出力("HNK0840", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY07A01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 07A run. Members A01 to A10 return True; A11 is the first member with PATH and the one
        ' that calls 出力.
        Return True : End Function
    Public Function DHOY07A02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07A03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07A04(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07A05(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07A06(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Constant True; takes no PATH.
        Return True : End Function
    Public Function DHOY07A07(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07A08(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07A09(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07A10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last of the ten constant-True 07A members.
        Return True : End Function
    Public Function DHOY07A11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK070A" ends in a letter, unlike the all-digit codes above; 出力 receives it as an
        ' ordinary string literal.
        Return 出力("HNK070A", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY07AZ01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 07AZ01 to 07AZ06 return True without calling anything; DHOY07AZ07 is where this run
        ' reaches 出力.
        Return True : End Function
    Public Function DHOY07AZ02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07AZ03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07AZ04(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07AZ05(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07AZ06(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last constant-True member before the 07AZ output call.
        Return True : End Function
    Public Function DHOY07AZ07(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' "HNK071A" differs from "HNK070A" only in the digit before the letter, whereas the 08x
        ' groups distinguish their FZ files by the last digit.
        Return 出力("HNK071A", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY07B(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' No constant-True run precedes DHOY07B; it calls 出力 directly with "HNK070B", the
        ' letter-suffixed sibling of HNK070A.
        Return 出力("HNK070B", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY1000(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0100". Do not confuse it with "HNK0010" (DHOY0100) or "HNK0012" (DHOY012): the
        ' literals differ only in digit position.
        Return 出力("HNK0100", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY1100(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0110"; same forwarding and argument order as the other single-call wrappers.
        Return 出力("HNK0110", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0200(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0020".
        Return 出力("HNK0020", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0400(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0040".
        Return 出力("HNK0040", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0500(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0050".
        Return 出力("HNK0050", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0610(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0061", between DHOY0600's "HNK0060" and DHOY0620's "HNK0062".
        Return 出力("HNK0061", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0620(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0062", the third code of the 06 series.
        Return 出力("HNK0062", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY091F1(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 091F run. Names use single digits without a leading zero (F1 to F9). These nine members
        ' return True, and DHOY091F10 makes the 出力 call.
        Return True : End Function
    Public Function DHOY091F2(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY091F3(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY091F4(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY091F5(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY091F6(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Constant True; no PATH parameter.
        Return True : End Function
    Public Function DHOY091F7(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY091F8(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY091F9(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last constant-True member of the 091F run.
        Return True : End Function
    Public Function DHOY091F10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0914", the 09x counterpart of HNK0814.
        Return 出力("HNK0914", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0901(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0910", the group-level file of 091.
        Return 出力("HNK0910", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY092F1(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 092F run. F1 to F8 return True and DHOY092F9 calls 出力, one member earlier than in the
        ' 091 group.
        Return True : End Function
    Public Function DHOY092F2(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092F3(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092F4(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092F5(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092F6(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092F7(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092F8(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last constant-True member before DHOY092F9.
        Return True : End Function
    Public Function DHOY092F9(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0924".
        Return 出力("HNK0924", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY092FZ1(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' FZ1 to FZ9 of the 092 group return True; DHOY092FZ10 is the member that reaches 出力 with
        ' the FZ code.
        Return True : End Function
    Public Function DHOY092FZ2(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092FZ3(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092FZ4(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092FZ5(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092FZ6(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Returns True; arguments unused.
        Return True : End Function
    Public Function DHOY092FZ7(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092FZ8(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY092FZ9(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Final constant-True FZ member of 092.
        Return True : End Function
    Public Function DHOY092FZ10(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0925" pairs with "HNK0924" as HNK0825 pairs with HNK0824.
        Return 出力("HNK0925", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0902(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Group-level code "HNK0920".
        Return 出力("HNK0920", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY093F1(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 093F run. F1 to F7 return True, and the calling member is named DHOY093F9.
        Return True : End Function
    Public Function DHOY093F2(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY093F3(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY093F4(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY093F5(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY093F6(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY093F7(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last constant-True member of 093; the next method carries PATH.
        Return True : End Function
    Public Function DHOY093F9(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0934".
        Return 出力("HNK0934", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0903(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0930".
        Return 出力("HNK0930", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY094F1(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 094F has the same shape as 093F: F1 to F7 return True and DHOY094F9 performs the call.
        Return True : End Function
    Public Function DHOY094F2(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY094F3(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY094F4(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY094F5(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY094F6(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY094F7(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last constant-True member of 094.
        Return True : End Function
    Public Function DHOY094F9(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0944".
        Return 出力("HNK0944", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY0904(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0940", closing the 09x groups.
        Return 出力("HNK0940", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY07101(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 071 run. 07101 to 07105 return True without calling anything; 07106 is the one that
        ' calls 出力.
        Return True : End Function
    Public Function DHOY07102(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07103(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07104(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07105(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07106(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0710".
        Return 出力("HNK0710", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY071Z(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' DHOY071Z calls 出力 directly with "HNK0711"; no constant-True members precede it.
        Return 出力("HNK0711", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY07201(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 072 run, mirroring 071: 07201 to 07205 return True and 07206 performs the call.
        Return True : End Function
    Public Function DHOY07202(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07203(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07204(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07205(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07206(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0720".
        Return 出力("HNK0720", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY072Z(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0721", the Z companion of HNK0720 in the same way HNK0711 follows HNK0710.
        Return 出力("HNK0721", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY07301(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 073 run. Eight members, 07301 to 07308, return True, and 07309 reaches 出力.
        Return True : End Function
    Public Function DHOY07302(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07303(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07304(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07305(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07306(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Constant True, like the rest of the 073 run.
        Return True : End Function
    Public Function DHOY07307(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY07308(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Last constant-True member of the 073 run.
        Return True : End Function
    Public Function DHOY07309(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0730".
        Return 出力("HNK0730", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY073Z01(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' 073Z01 and 073Z02 return True; 073Z03 is the member that calls 出力.
        Return True : End Function
    Public Function DHOY073Z02(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOY073Z03(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0731".
        Return 出力("HNK0731", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY074(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' DHOY074 calls 出力 directly with "HNK0740".
        Return 出力("HNK0740", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY1010(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0101"; DHOY1010 and DHOY1020 map to HNK0101 and HNK0102, adjacent to DHOY1000's
        ' HNK0100.
        Return 出力("HNK0101", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY1020(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0102".
        Return 出力("HNK0102", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY1200(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0120".
        Return 出力("HNK0120", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOY012(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' DHOY012 has a three-digit suffix and passes "HNK0012", while DHOY1200 passes "HNK0120".
        ' The two names and codes are easy to swap when editing.
        Return 出力("HNK0012", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOK034(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0000". The B variant DHOK034B passes "HNK0990", so each B code is the plain one
        ' with the two middle digits 00 replaced by 99.
        Return 出力("HNK0000", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOK034B(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0990"; by the same rule DHOK035's "HNK0002" becomes "HNK0992" for DHOK035B.
        Return 出力("HNK0990", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOK035(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0002".
        Return 出力("HNK0002", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOK035B(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK0992".
        Return 出力("HNK0992", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOK2000(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK2000", the only code in the 2000 range that is not part of the 22xx runs below.
        Return 出力("HNK2000", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOK2211(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' DHOK2211 to DHOK2213 return True; DHOK2215 makes the call with "HNK2201".
        Return True : End Function
    Public Function DHOK2212(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOK2213(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOK2215(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK2201", the first of the three 220x codes.
        Return 出力("HNK2201", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOK2221(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' DHOK2221 and DHOK2222 return True; DHOK2225 reaches 出力.
        Return True : End Function
    Public Function DHOK2222(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOK2225(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK2202".
        Return 出力("HNK2202", NENDO, PATH, TCD, HCD) : End Function
    Public Function DHOK2231(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' DHOK2231 and DHOK2232 return True; DHOK2235 reaches 出力.
        Return True : End Function
    Public Function DHOK2232(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        Return True : End Function
    Public Function DHOK2235(ByVal NENDO As String, ByVal NENDO2 As String, ByVal PATH As String, ByVal TCD As String, ByVal HCD As String) As Boolean
        ' Code "HNK2203", the last 出力 call in the file.
        Return 出力("HNK2203", NENDO, PATH, TCD, HCD) : End Function
#End Region

#Region "読込"
    ' 交換ファイルを読込ワークへ読む(ファイルは一度だけ読む。KBN は使わない)。
    Public Function DHIY081F01(ByVal PATH As String) As Boolean
        ' Passes PATH with an empty key. Among the readers, only DHIY0101 ("Y01"), DHIY0501 to
        ' DHIY0503 ("Y05") and the DHIK members ("K0304", "K0304B", "K0305", "K0305B") pass a
        ' non-empty key. These are exactly the keys the 保険者ｸﾘｱ members hand to 削除.
        Return 読込(PATH, "") : End Function
    Public Function DHIY081F02(ByVal PATH As String) As Boolean
        ' Same call as DHIY081F01; PATH is the only input.
        Return 読込(PATH, "") : End Function
    Public Function DHIY081F03(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY081F04(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY08F15(ByVal PATH As String, ByVal KBN As String) As Boolean
        ' DHIY08F15 and DHIY09F15 are the only readers with a second parameter. Whatever it holds,
        ' the resulting call is identical to that of a one-parameter reader such as DHIY08F14.
        Return 読込(PATH, "") : End Function
    Public Function DHIY089(ByVal PATH As String) As Boolean
        ' Empty key, as for every reader whose data has no 削除 counterpart in this file.
        Return 読込(PATH, "") : End Function
    Public Function DHIY082F01(ByVal PATH As String) As Boolean
        ' 082 readers F01 to F04 make the same empty-key call as the 081 readers; only PATH
        ' varies.
        Return 読込(PATH, "") : End Function
    Public Function DHIY082F02(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY082F03(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY082F04(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY08F11(ByVal PATH As String) As Boolean
        ' DHIY08F11 to DHIY08F14 read with an empty key. Their names carry no group digit, unlike
        ' the registrars DHIY081F11 onward.
        Return 読込(PATH, "") : End Function
    Public Function DHIY08F12(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY08F13(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY08F14(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY0101(ByVal PATH As String) As Boolean
        ' Passes "Y01", the key DHRY0100 gives 削除 together with table "HENY01". HENY01 is also the
        ' table DHIY0102 registers, so "Y01" and "HENY01" tie the read, clear and register steps
        ' for this data together.
        Return 読込(PATH, "Y01") : End Function
    Public Function DHIY0601(ByVal PATH As String) As Boolean
        ' Empty key. The registrar for the 06 data, DHIY0602, targets table HENY071.
        Return 読込(PATH, "") : End Function
    Public Function DHIY07A01(ByVal PATH As String) As Boolean
        ' First of eight 07A readers, A01 to A08; the matching registrars are DHIY07A11 to
        ' DHIY07A13.
        Return 読込(PATH, "") : End Function
    Public Function DHIY07A02(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07A03(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07A04(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07A05(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07A06(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07A07(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07A08(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07AZ01(ByVal PATH As String) As Boolean
        ' 07AZ readers Z01 to Z06 use an empty key; the registrars DHIY07AZ11 and DHIY07AZ12 fill
        ' the A-suffixed tables.
        Return 読込(PATH, "") : End Function
    Public Function DHIY07AZ02(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07AZ03(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07AZ04(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07AZ05(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07AZ06(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY0701B(ByVal PATH As String) As Boolean
        ' Empty key; PATH alone selects the input.
        Return 読込(PATH, "") : End Function
    Public Function DHIY10(ByVal PATH As String) As Boolean
        ' DHIY10 is the single reader for the tables HENY11, HENY111 and HENY112, registered by
        ' DHIY10001, DHIY10011 and DHIY10021.
        Return 読込(PATH, "") : End Function
    Public Function DHIY1101(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY0201(ByVal PATH As String) As Boolean
        ' Paired by number with DHIY0202, which registers HENY02.
        Return 読込(PATH, "") : End Function
    Public Function DHIY0401(ByVal PATH As String) As Boolean
        ' Paired by number with DHIY0402, whose table is HENY051, not a HENY04 name.
        Return 読込(PATH, "") : End Function
    Public Function DHIY0501(ByVal PATH As String) As Boolean
        ' The three Y05 readers all pass "Y05". DHRY05001 to DHRY05003 pass the same key to 削除
        ' with "HENY06", which DHIY0504 registers. Reading several files under one key therefore
        ' feeds a single table.
        Return 読込(PATH, "Y05") : End Function
    Public Function DHIY0502(ByVal PATH As String) As Boolean
        Return 読込(PATH, "Y05") : End Function
    Public Function DHIY0503(ByVal PATH As String) As Boolean
        Return 読込(PATH, "Y05") : End Function
    Public Function DHIY0611(ByVal PATH As String) As Boolean
        ' Empty key; its registrar DHIY0612 targets HENY071, the same table as DHIY0602.
        Return 読込(PATH, "") : End Function
    Public Function DHIY0621(ByVal PATH As String) As Boolean
        ' Empty key; paired with DHIY0622 and table HENY072.
        Return 読込(PATH, "") : End Function
    Public Function DHIY091F01(ByVal PATH As String) As Boolean
        ' First of six 091F readers, F01 to F06; registrars DHIY091F11 to DHIY091F15 fill the
        ' HENY101F1x pair.
        Return 読込(PATH, "") : End Function
    Public Function DHIY091F02(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY091F03(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY091F04(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY091F05(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY091F06(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY09F15(ByVal PATH As String, ByVal KBN As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY092F01(ByVal PATH As String) As Boolean
        ' 092F readers F01 to F06, empty key; the F and FZ registrars of 092 both follow.
        Return 読込(PATH, "") : End Function
    Public Function DHIY092F02(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY092F03(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY092F04(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY092F05(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY092F06(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY09F11(ByVal PATH As String) As Boolean
        ' DHIY09F11 to DHIY09F13 read with an empty key, like their 08 counterparts.
        Return 読込(PATH, "") : End Function
    Public Function DHIY09F12(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY09F13(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07101(ByVal PATH As String) As Boolean
        ' 071 readers 07101 to 07104; registrars DHIY07111 and DHIY07112 fill HENY08011 and
        ' HENY08012.
        Return 読込(PATH, "") : End Function
    Public Function DHIY07102(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07103(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07104(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY071Z01(ByVal PATH As String) As Boolean
        ' Single 071Z reader; DHIY071Z11 registers HENY08011A.
        Return 読込(PATH, "") : End Function
    Public Function DHIY07301(ByVal PATH As String) As Boolean
        ' 073 readers 07301 to 07307; registrars DHIY07311 and DHIY07312 fill HENY08031 and
        ' HENY08032.
        Return 読込(PATH, "") : End Function
    Public Function DHIY07302(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07303(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07304(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07305(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07306(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07307(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY073Z01(ByVal PATH As String) As Boolean
        ' Second 073Z reader; DHIY073Z11 registers HENY08031A.
        Return 読込(PATH, "") : End Function
    Public Function DHIY073Z02(ByVal PATH As String) As Boolean
        Return 読込(PATH, "") : End Function
    Public Function DHIY07401(ByVal PATH As String) As Boolean
        ' Reader for the 074 data, again with an empty key.
        Return 読込(PATH, "") : End Function
    Public Function DHIY1201(ByVal PATH As String) As Boolean
        ' Paired with DHIY1202, which registers HENY13.
        Return 読込(PATH, "") : End Function
    Public Function DHIY0121(ByVal PATH As String) As Boolean
        ' Paired with DHIY0122 and table HENY012, distinct from HENY01 and HENY12.
        Return 読込(PATH, "") : End Function
    Public Function DHIK0341(ByVal PATH As String) As Boolean
        ' Key "K0304" is the value DHRK0304 passes to 削除 with table "HENK03", and DHIK0342
        ' registers HENK03.
        Return 読込(PATH, "K0304") : End Function
    Public Function DHIK034B1(ByVal PATH As String) As Boolean
        ' Key "K0304B", matching DHRK0304B and the table HENK03B registered by DHIK034B2.
        Return 読込(PATH, "K0304B") : End Function
    Public Function DHIK0351(ByVal PATH As String) As Boolean
        ' Key "K0305". DHIK0352 passes the same key, so two readers feed the data that DHRK0305
        ' clears from and DHIK0353 registers into HENK032.
        Return 読込(PATH, "K0305") : End Function
    Public Function DHIK0352(ByVal PATH As String) As Boolean
        ' Same key as DHIK0351, so both files are read under "K0305".
        Return 読込(PATH, "K0305") : End Function
    Public Function DHIK035B1(ByVal PATH As String) As Boolean
        ' Key "K0305B", paired with DHRK0305B and table HENK032B.
        Return 読込(PATH, "K0305B") : End Function
    Public Function DHIYB02(ByVal PATH As String) As Boolean
        ' The one B02 reader. Its data goes to six HENKT tables through DHIYB02001 and DHIYB02021
        ' to DHIYB02025.
        Return 読込(PATH, "") : End Function
#End Region

#Region "登録"
    ' 読込ワークから表へ登録する(表ごとに一度。同じ表を指す後の呼出しは何もしない)。
    Public Function DHIY0202(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' Passes the table name first, then NENDO and TCD. NENDO2 is accepted and discarded, as in
        ' every 登録 wrapper here. HENY02 pairs by number with reader DHIY0201.
        Return 登録("HENY02", NENDO, TCD) : End Function
    Public Function DHIY0402(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' The table string is a literal, HENY051, so match readers to tables using this list
        ' rather than the method digits.
        Return 登録("HENY051", NENDO, TCD) : End Function
    Public Function DHIY0504(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY06 is the table DHRY05001 to DHRY05003 pass to 削除 alongside "Y05", which links this
        ' registration to the Y05 clear.
        Return 登録("HENY06", NENDO, TCD) : End Function
    Public Function DHIY0602(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' DHIY0602 and DHIY0612 pass the identical string "HENY071", so both reach 登録 with the
        ' same table even though their readers, DHIY0601 and DHIY0611, differ.
        Return 登録("HENY071", NENDO, TCD) : End Function
    Public Function DHIY0612(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY071", NENDO, TCD) : End Function
    Public Function DHIY0622(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' Table HENY072; this is the only registrar naming it.
        Return 登録("HENY072", NENDO, TCD) : End Function
    Public Function DHIY081F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' The table argument is a comma-separated pair, "HENY09F11,HENY09F12", so one call names
        ' two tables. DHIY081F11 to DHIY081F15 all pass this exact string, giving five calls for
        ' one pair.
        Return 登録("HENY09F11,HENY09F12", NENDO, TCD) : End Function
    Public Function DHIY081F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F11,HENY09F12", NENDO, TCD) : End Function
    Public Function DHIY081F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F11,HENY09F12", NENDO, TCD) : End Function
    Public Function DHIY081F14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F11,HENY09F12", NENDO, TCD) : End Function
    Public Function DHIY081F15(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F11,HENY09F12", NENDO, TCD) : End Function
    Public Function DHIY081FZ11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' FZ registrars insert a 2 after HENY09. For example, HENY09F11 becomes HENY092F11, and
        ' all five FZ members pass the same pair.
        Return 登録("HENY092F11,HENY092F12", NENDO, TCD) : End Function
    Public Function DHIY081FZ12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY092F11,HENY092F12", NENDO, TCD) : End Function
    Public Function DHIY081FZ13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY092F11,HENY092F12", NENDO, TCD) : End Function
    Public Function DHIY081FZ14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY092F11,HENY092F12", NENDO, TCD) : End Function
    Public Function DHIY081FZ15(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY092F11,HENY092F12", NENDO, TCD) : End Function
    Public Function DHIY0801(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' Single table HENY091. The 公-suffixed HENY091公 is what H0801公FD01 passes to 県出力.
        Return 登録("HENY091", NENDO, TCD) : End Function
    Public Function DHIY082F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' The digit after F follows the group number: 081 uses F1x, 082 uses F2x, 083 F3x and 084
        ' F4x, so this pair is HENY09F21 and HENY09F22.
        Return 登録("HENY09F21,HENY09F22", NENDO, TCD) : End Function
    Public Function DHIY082F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F21,HENY09F22", NENDO, TCD) : End Function
    Public Function DHIY082F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F21,HENY09F22", NENDO, TCD) : End Function
    Public Function DHIY082F14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F21,HENY09F22", NENDO, TCD) : End Function
    Public Function DHIY082F15(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F21,HENY09F22", NENDO, TCD) : End Function
    Public Function DHIY082FZ11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' FZ pair for 082, HENY092F21 and HENY092F22, built by the same "insert 2 after HENY09"
        ' pattern.
        Return 登録("HENY092F21,HENY092F22", NENDO, TCD) : End Function
    Public Function DHIY082FZ12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY092F21,HENY092F22", NENDO, TCD) : End Function
    Public Function DHIY082FZ13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY092F21,HENY092F22", NENDO, TCD) : End Function
    Public Function DHIY082FZ14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY092F21,HENY092F22", NENDO, TCD) : End Function
    Public Function DHIY082FZ15(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY092F21,HENY092F22", NENDO, TCD) : End Function
    Public Function DHIY0802(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' Group singles run HENY091, HENY0912, HENY0913, HENY0914. Only the first lacks a trailing
        ' group digit, so 081 and 082 differ by more than the last character.
        Return 登録("HENY0912", NENDO, TCD) : End Function
    Public Function DHIY083F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' 083 has three F registrars, F11 to F13, all passing HENY09F31,HENY09F32.
        Return 登録("HENY09F31,HENY09F32", NENDO, TCD) : End Function
    Public Function DHIY083F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F31,HENY09F32", NENDO, TCD) : End Function
    Public Function DHIY083F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F31,HENY09F32", NENDO, TCD) : End Function
    Public Function DHIY0803(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY0913, the 083 single table; H0803公FD01 later names HENY0913公.
        Return 登録("HENY0913", NENDO, TCD) : End Function
    Public Function DHIY084F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' 084 pair HENY09F41,HENY09F42, shared by F11 to F13.
        Return 登録("HENY09F41,HENY09F42", NENDO, TCD) : End Function
    Public Function DHIY084F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F41,HENY09F42", NENDO, TCD) : End Function
    Public Function DHIY084F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY09F41,HENY09F42", NENDO, TCD) : End Function
    Public Function DHIY0804(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY0914, the 084 single table.
        Return 登録("HENY0914", NENDO, TCD) : End Function
    Public Function DHIY091F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' The 09x registrars use HENY101 where the 08x ones use HENY09; for example, 091 maps to
        ' HENY101F11,HENY101F12.
        Return 登録("HENY101F11,HENY101F12", NENDO, TCD) : End Function
    Public Function DHIY091F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F11,HENY101F12", NENDO, TCD) : End Function
    Public Function DHIY091F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F11,HENY101F12", NENDO, TCD) : End Function
    Public Function DHIY091F14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F11,HENY101F12", NENDO, TCD) : End Function
    Public Function DHIY091F15(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F11,HENY101F12", NENDO, TCD) : End Function
    Public Function DHIY0901(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY1011, the 091 single table.
        Return 登録("HENY1011", NENDO, TCD) : End Function
    Public Function DHIY092F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' 092 pair HENY101F21,HENY101F22, shared by F11 to F15.
        Return 登録("HENY101F21,HENY101F22", NENDO, TCD) : End Function
    Public Function DHIY092F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F21,HENY101F22", NENDO, TCD) : End Function
    Public Function DHIY092F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F21,HENY101F22", NENDO, TCD) : End Function
    Public Function DHIY092F14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F21,HENY101F22", NENDO, TCD) : End Function
    Public Function DHIY092F15(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F21,HENY101F22", NENDO, TCD) : End Function
    Public Function DHIY092FZ11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' Here the FZ variant changes 101 to 102 (HENY101F21 becomes HENY102F21), whereas in the
        ' 08x groups it inserted a 2 after 09. The two families need different edits when adding a
        ' table.
        Return 登録("HENY102F21,HENY102F22", NENDO, TCD) : End Function
    Public Function DHIY092FZ12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY102F21,HENY102F22", NENDO, TCD) : End Function
    Public Function DHIY092FZ13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY102F21,HENY102F22", NENDO, TCD) : End Function
    Public Function DHIY092FZ14(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY102F21,HENY102F22", NENDO, TCD) : End Function
    Public Function DHIY092FZ15(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY102F21,HENY102F22", NENDO, TCD) : End Function
    Public Function DHIY0902(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY10112. The 09x singles run HENY1011, HENY10112, HENY10113, HENY10114, again with the
        ' first lacking the group digit.
        Return 登録("HENY10112", NENDO, TCD) : End Function
    Public Function DHIY093F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' 093 pair HENY101F31,HENY101F32.
        Return 登録("HENY101F31,HENY101F32", NENDO, TCD) : End Function
    Public Function DHIY093F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F31,HENY101F32", NENDO, TCD) : End Function
    Public Function DHIY093F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F31,HENY101F32", NENDO, TCD) : End Function
    Public Function DHIY0903(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY10113.
        Return 登録("HENY10113", NENDO, TCD) : End Function
    Public Function DHIY094F11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' 094 pair HENY101F41,HENY101F42.
        Return 登録("HENY101F41,HENY101F42", NENDO, TCD) : End Function
    Public Function DHIY094F12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F41,HENY101F42", NENDO, TCD) : End Function
    Public Function DHIY094F13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY101F41,HENY101F42", NENDO, TCD) : End Function
    Public Function DHIY0904(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY10114, the last 09x single.
        Return 登録("HENY10114", NENDO, TCD) : End Function
    Public Function DHIY07A11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' The 07A registrars pass one table each, not pairs: A11, A12 and A13 map to HENY08001,
        ' HENY08002 and HENY08003.
        Return 登録("HENY08001", NENDO, TCD) : End Function
    Public Function DHIY07A12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY08002 is also the stem of "HENY08002公", passed to 県出力 by H07B公FD01.
        Return 登録("HENY08002", NENDO, TCD) : End Function
    Public Function DHIY07A13(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY08003", NENDO, TCD) : End Function
    Public Function DHIY07AZ11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY08001A, the A-suffixed companion of HENY08001.
        Return 登録("HENY08001A", NENDO, TCD) : End Function
    Public Function DHIY07AZ12(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' AZ12 maps to HENY08003A, not HENY08002A, so the Z member's number does not track the
        ' table number.
        Return 登録("HENY08003A", NENDO, TCD) : End Function
    Public Function DHIY07111(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' 071 tables follow 080 plus the group digit: HENY08011 and HENY08012.
        Return 登録("HENY08011", NENDO, TCD) : End Function
    Public Function DHIY07112(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY08012", NENDO, TCD) : End Function
    Public Function DHIY071Z11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY08011A, the Z table of 071.
        Return 登録("HENY08011A", NENDO, TCD) : End Function
    Public Function DHIY07211(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' 072 tables HENY08021 and HENY08022.
        Return 登録("HENY08021", NENDO, TCD) : End Function
    Public Function DHIY07212(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY08022", NENDO, TCD) : End Function
    Public Function DHIY072Z11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY08021A.
        Return 登録("HENY08021A", NENDO, TCD) : End Function
    Public Function DHIY07311(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' 073 tables HENY08031 and HENY08032.
        Return 登録("HENY08031", NENDO, TCD) : End Function
    Public Function DHIY07312(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENY08032", NENDO, TCD) : End Function
    Public Function DHIY073Z11(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY08031A.
        Return 登録("HENY08031A", NENDO, TCD) : End Function
    Public Function DHIY10001(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' DHIY10001 registers HENY11, one number higher than its own prefix. H10公FD01 in turn
        ' names HENY11公.
        Return 登録("HENY11", NENDO, TCD) : End Function
    Public Function DHIY10011(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY111.
        Return 登録("HENY111", NENDO, TCD) : End Function
    Public Function DHIY10021(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY112.
        Return 登録("HENY112", NENDO, TCD) : End Function
    Public Function DHIY1102(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY12, whose 公 form H11公FD01 passes to 県出力.
        Return 登録("HENY12", NENDO, TCD) : End Function
    Public Function DHIY1202(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY13.
        Return 登録("HENY13", NENDO, TCD) : End Function
    Public Function DHIY0102(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY01, the table named with key "Y01" in DHRY0100.
        Return 登録("HENY01", NENDO, TCD) : End Function
    Public Function DHIY0122(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENY012, not to be confused with HENY01 or HENY12.
        Return 登録("HENY012", NENDO, TCD) : End Function
    Public Function DHIK0342(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENK03, the table DHRK0304 pairs with key "K0304".
        Return 登録("HENK03", NENDO, TCD) : End Function
    Public Function DHIK034B2(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENK03B, paired with "K0304B" in DHRK0304B.
        Return 登録("HENK03B", NENDO, TCD) : End Function
    Public Function DHIK0353(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENK032, fed by both K0305 readers and paired with "K0305" in DHRK0305.
        Return 登録("HENK032", NENDO, TCD) : End Function
    Public Function DHIK035B2(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENK032B, paired with "K0305B".
        Return 登録("HENK032B", NENDO, TCD) : End Function
    Public Function DHIYB02001(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENKT02, first of the tables filled from the B02 read.
        Return 登録("HENKT02", NENDO, TCD) : End Function
    Public Function DHIYB02021(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENKT22; the next four registrars use HENKT222 to HENKT225.
        Return 登録("HENKT22", NENDO, TCD) : End Function
    Public Function DHIYB02022(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENKT222", NENDO, TCD) : End Function
    Public Function DHIYB02023(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENKT223", NENDO, TCD) : End Function
    Public Function DHIYB02024(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        Return 登録("HENKT224", NENDO, TCD) : End Function
    Public Function DHIYB02025(ByVal NENDO As String, ByVal NENDO2 As String, ByVal TCD As String) As Boolean
        ' HENKT225, the last registrar in the file.
        Return 登録("HENKT225", NENDO, TCD) : End Function
#End Region

#Region "保険者ｸﾘｱ"
    ' Data入力時保険者ｸﾘｱ: 読み込んだ保険者のその年度の行を消す。
    Public Function DHRK0304() As Boolean
        ' Takes no parameters. The key "K0304" equals the one DHIK0341 passes to 読込, and "HENK03"
        ' is the table DHIK0342 registers, so all three calls name the same data from their own
        ' side. Their order is set by the caller.
        Return 削除("K0304", "HENK03") : End Function
    Public Function DHRK0304B() As Boolean
        ' "K0304B" with HENK03B, matching DHIK034B1 and DHIK034B2.
        Return 削除("K0304B", "HENK03B") : End Function
    Public Function DHRK0305() As Boolean
        ' "K0305" with HENK032. Both DHIK0351 and DHIK0352 read under this key, but one clear call
        ' covers them.
        Return 削除("K0305", "HENK032") : End Function
    Public Function DHRK0305B() As Boolean
        ' "K0305B" with HENK032B.
        Return 削除("K0305B", "HENK032B") : End Function
    Public Function DHRY0100() As Boolean
        ' "Y01" with HENY01, matching DHIY0101 and DHIY0102.
        Return 削除("Y01", "HENY01") : End Function
    Public Function DHRY05001() As Boolean
        ' DHRY05001, DHRY05002 and DHRY05003 pass identical arguments. They match the three Y05
        ' readers, with one registrar, DHIY0504, for HENY06.
        Return 削除("Y05", "HENY06") : End Function
    Public Function DHRY05002() As Boolean
        ' Same call as DHRY05001.
        Return 削除("Y05", "HENY06") : End Function
    Public Function DHRY05003() As Boolean
        ' Same call as DHRY05001.
        Return 削除("Y05", "HENY06") : End Function
    Public Function DHRYFDW2() As Boolean
        ' Both arguments are empty strings, so this member names neither a read key nor a table,
        ' unlike every other 削除 call here.
        Return 削除("", "") : End Function
#End Region

#Region "県出力"
    ' 県の公表ファイル(*.KEN)。ファイルの最初の呼出しがファイル全体を書き、後の呼出しは何もしない。
    Public Function HB31FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB31FD1 is the only HB31 member that calls 県出力. Parameters keep their order PATH, NENDO,
        ' TCD, with the table list appended last, unlike 出力 where the code comes first.
        Return 県出力(PATH, NENDO, TCD, "HB03011,HB03012") : End Function
    Public Function HB31FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Same three parameters as HB31FD1, but none is used; always returns True.
        Return True : End Function
    Public Function HB32FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB3n maps to tables HB030n1 and HB030n2, so HB32 gives HB03021 and HB03022.
        Return 県出力(PATH, NENDO, TCD, "HB03021,HB03022") : End Function
    Public Function HB32FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB33FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB33 gives HB03031,HB03032.
        Return 県出力(PATH, NENDO, TCD, "HB03031,HB03032") : End Function
    Public Function HB33FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB34FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB34 gives HB03041,HB03042; both HB34FD2 and HB34FD3 follow as constant-True members.
        Return 県出力(PATH, NENDO, TCD, "HB03041,HB03042") : End Function
    Public Function HB34FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB34FD3(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB35FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB35 gives HB03051,HB03052.
        Return 県出力(PATH, NENDO, TCD, "HB03051,HB03052") : End Function
    Public Function HB35FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB36FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB36 gives HB03061,HB03062.
        Return 県出力(PATH, NENDO, TCD, "HB03061,HB03062") : End Function
    Public Function HB36FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB37FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB37 gives HB03071,HB03072.
        Return 県出力(PATH, NENDO, TCD, "HB03071,HB03072") : End Function
    Public Function HB37FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB38FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB38 gives HB03081,HB03082, again followed by FD2 and FD3.
        Return 県出力(PATH, NENDO, TCD, "HB03081,HB03082") : End Function
    Public Function HB38FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB38FD3(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HB39FD1(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HB39 gives HB03091,HB03092, the last HB pair.
        Return 県出力(PATH, NENDO, TCD, "HB03091,HB03092") : End Function
    Public Function HB39FD2(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Single table "HENY071公": the HENY071 registered by DHIY0602 and DHIY0612, with 公
        ' appended. FD02 to FD37, thirty-six members, return True.
        Return 県出力(PATH, NENDO, TCD, "HENY071公") : End Function
    Public Function H06公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Accepts PATH, NENDO and TCD but returns True without calling anything.
        Return True : End Function
    Public Function H06公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD08(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD09(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD10(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD11(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD12(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD13(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD14(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD15(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD16(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD17(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD18(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD19(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Constant True, like every H06公 member after FD01.
        Return True : End Function
    Public Function H06公FD20(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD21(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD22(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD23(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD24(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD25(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD26(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD27(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD28(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD29(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD30(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD31(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD32(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD33(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD34(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD35(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD36(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H06公FD37(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Last of the thirty-six constant-True H06公 members.
        Return True : End Function
    Public Function H07B公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Table "HENY08002公" is the table DHIY07A12 registers, with 公 appended; FD02 to FD07
        ' return True.
        Return 県出力(PATH, NENDO, TCD, "HENY08002公") : End Function
    Public Function H07B公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H07B公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H07B公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H07B公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H07B公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H07B公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Last constant-True member of H07B公.
        Return True : End Function
    Public Function H0801公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Table "HENY091公"; FD02 to FD20, nineteen members, return True.
        Return 県出力(PATH, NENDO, TCD, "HENY091公") : End Function
    Public Function H0801公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD08(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD09(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD10(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD11(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD12(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD13(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD14(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD15(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD16(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD17(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD18(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD19(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0801公FD20(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Last constant-True member of H0801公.
        Return True : End Function
    Public Function H0802公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Table "HENY0912公"; again nineteen constant-True members follow.
        Return 県出力(PATH, NENDO, TCD, "HENY0912公") : End Function
    Public Function H0802公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD08(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD09(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD10(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD11(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD12(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD13(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD14(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD15(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD16(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD17(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD18(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD19(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0802公FD20(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Table "HENY0913公", the 公 form of the 083 single table.
        Return 県出力(PATH, NENDO, TCD, "HENY0913公") : End Function
    Public Function H0803公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD08(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD09(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD10(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD11(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD12(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD13(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD14(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD15(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD16(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD17(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD18(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD19(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0803公FD20(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Table "HENY0914公"; FD02 to FD20 return True.
        Return 県出力(PATH, NENDO, TCD, "HENY0914公") : End Function
    Public Function H0804公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD08(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD09(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD10(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD11(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD12(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD13(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD14(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD15(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD16(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD17(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD18(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD19(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H0804公FD20(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Last H0804公 member; constant True.
        Return True : End Function
    Public Function H10公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' H10公 names "HENY11公", matching DHIY10001's HENY11 rather than a HENY10 name; FD02 to
        ' FD24 return True.
        Return 県出力(PATH, NENDO, TCD, "HENY11公") : End Function
    Public Function H10公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD08(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD09(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD10(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD11(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD12(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD13(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD14(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD15(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD16(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD17(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD18(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD19(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD20(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD21(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD22(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD23(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H10公FD24(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Last of the twenty-three constant-True H10公 members.
        Return True : End Function
    Public Function H11公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' H11公 names "HENY12公", again one number above its own prefix; FD02 to FD13 return True.
        Return 県出力(PATH, NENDO, TCD, "HENY12公") : End Function
    Public Function H11公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD08(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD09(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD10(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD11(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD12(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H11公FD13(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H01公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' H01公 names "HENY01公", the 公 form of the table tied to key "Y01"; FD02 to FD07 return
        ' True.
        Return 県出力(PATH, NENDO, TCD, "HENY01公") : End Function
    Public Function H01公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H01公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H01公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H01公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H01公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function H01公FD07(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HK31公 names "HENK03公", the 公 form of the table tied to "K0304"; FD02 to FD06 return
        ' True.
        Return 県出力(PATH, NENDO, TCD, "HENK03公") : End Function
    Public Function HK31公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31B公FD01(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' HK31B公 names "HENK03B公", the 公 form of the table tied to "K0304B".
        Return 県出力(PATH, NENDO, TCD, "HENK03B公") : End Function
    Public Function HK31B公FD02(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31B公FD03(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31B公FD04(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31B公FD05(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        Return True : End Function
    Public Function HK31B公FD06(ByVal PATH As String, ByVal NENDO As String, ByVal TCD As String) As Boolean
        ' Last member of the class; returns True with no call.
        Return True : End Function
#End Region

End Class
