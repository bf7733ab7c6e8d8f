Option Explicit On
Namespace Fin
    ''' <summary>
    ''' 账户
    ''' </summary>
    ''' <remarks></remarks>
    Public Class AccountDV
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 名称
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Name As String = "Name"
        ''' <summary>
        ''' 银行
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Bank As String = "Bank"
        ''' <summary>
        ''' 账号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Accounts As String = "Accounts"
        ''' <summary>
        ''' 说明
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' 余额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Balance As String = "Balance"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompany As String = "SubCompany"
        ''' <summary>
        ''' Shared, so it is called on the class name. It returns the bare view name that
        ''' SelectString also embeds; if the view is renamed, both strings must change together.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Fin_AccountDV"
        End Function
        ''' <summary>
        ''' 查询账户视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Returns every column with no where clause. A filter must start with a space, e.g.
            ' SelectString() & " where id=3", because the text ends right after the view name.
            Return "select * from Fin_AccountDV"
        End Function
        ''' <summary>
        ''' 查询账户视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' colstring is placed as given between select and from, so it must already be a
            ' comma-separated list. For example, id & "," & Balance gives "select id,Balance from
            ' Fin_AccountDV". An empty or Nothing argument gives "select  from Fin_AccountDV",
            ' which the database rejects.
            Return "select " + colstring + " from Fin_AccountDV"
        End Function
    End Class
    ''' <summary>
    ''' 账户余额调节
    ''' </summary>
    ''' <remarks></remarks>
    Public Class AccountBalanceAdjustDV
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 调节日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 调节原因
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Cause As String = "Cause"
        ''' <summary>
        ''' 金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 调节分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' 调节账户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const AccountID As String = "AccountID"
        ''' <summary>
        ''' 经办人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Transactor As String = "Transactor"
        ''' <summary>
        ''' 说明
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 登记人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' 调节分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompany As String = "SubCompany"
        ''' <summary>
        ''' 调节账户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Account As String = "Account"
        ''' <summary>
        ''' 表视图名称
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' Used wherever SQL naming this view is built outside the class, so it must equal the
            ' name inside the select text below.
            Return "Fin_AccountBalanceAdjustDV"
        End Function
        ''' <summary>
        ''' 查询账户余额调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' No order by is added, so rows come back in no guaranteed sequence. Callers that need
            ' a stable order append their own.
            Return "select * from Fin_AccountBalanceAdjustDV"
        End Function
        ''' <summary>
        ''' 查询账户余额调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' Same rule as the account view: the column list is inserted as is, and no separators
            ' or brackets are added.
            Return "select " + colstring + " from Fin_AccountBalanceAdjustDV"
        End Function
    End Class
    ''' <summary>
    ''' 账户
    ''' </summary>
    ''' <remarks></remarks>
    Public Class AccountMoneyAdjustDV
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 调节日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 调出分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FromSubCompanyID As String = "FromSubCompanyID"
        ''' <summary>
        ''' 调出账户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FromAccountID As String = "FromAccountID"
        ''' <summary>
        ''' 调入分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ToSubCompanyID As String = "ToSubCompanyID"
        ''' <summary>
        ''' 调入账户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ToAccountID As String = "ToAccountID"
        ''' <summary>
        ''' 金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 经办人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Transactor As String = "Transactor"
        ''' <summary>
        ''' 说明
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 登记人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' 调出分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FromSubCompany As String = "FromSubCompany"
        ''' <summary>
        ''' 调出账户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FromAccount As String = "FromAccount"
        ''' <summary>
        ''' 调入分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ToSubCompany As String = "ToSubCompany"
        ''' <summary>
        ''' 调入账户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ToAccount As String = "ToAccount"
        ''' <summary>
        ''' 表视图名称
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' View name only. The columns above come in From/To pairs, and this class does not fix
            ' which side a select reads.
            Return "Fin_AccountMoneyAdjustDV"
        End Function
        ''' <summary>
        ''' 查询划拨调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Whole-row select with no filter. The text ends without a trailing space, so anything
            ' appended needs its own leading space.
            Return "select * from Fin_AccountMoneyAdjustDV"
        End Function
        ''' <summary>
        ''' 查询划拨调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' Column names such as FromAccountID or ToAccountID go in unchanged. Passing ""
            ' produces invalid SQL rather than a full select.
            Return "select " + colstring + " from Fin_AccountMoneyAdjustDV"
        End Function
    End Class
    ''' <summary>
    ''' 会员账户调节
    ''' </summary>
    ''' <remarks></remarks>
    Public Class BalanceAdjustByMemberDV
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 储值卡编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ChuZhiID As String = "ChuZhiID"
        ''' <summary>
        ''' 会员编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const MemberID As String = "MemberID"
        ''' <summary>
        ''' 会员类型
        ''' </summary>
        ''' <remarks></remarks>
        Public Const MemberType As String = "MemberType"
        ''' <summary>
        ''' 调节日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 调节原因
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Cause As String = "Cause"
        ''' <summary>
        ''' 金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 科目编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubjectID As String = "SubjectID"
        ''' <summary>
        ''' Column name only. Like every constant here, its value is the
        ''' literal column text and is used both in SQL and as a row key.
        ''' </summary>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' 登记人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' It is read by name from the view, so the value must
        ''' match the view's column exactly.
        ''' </summary>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' Together with the two constants after it, this names a view column.
        ''' Only select text exists for this view, so these columns are read, never written, through
        ''' this class.
        ''' </summary>
        Public Const MemberName As String = "MemberName"
        Public Const CardCode As String = "CardCode"
        Public Const MemberNameSpell As String = "MemberNameSpell"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompany As String = "SubCompany"
        ''' <summary>
        ''' 科目路径
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubjectPath As String = "SubjectPath"
        ''' <summary>
        ''' 表视图名称
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' Returns the view name used in the FROM clause of both SelectString overloads.
            Return "Fin_BalanceAdjustByMemberDV"
        End Function
        ''' <summary>
        ''' 查询会员账户调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select of the member adjustment view. Append " where ..." to narrow it.
            Return "select * from Fin_BalanceAdjustByMemberDV"
        End Function
        ''' <summary>
        ''' 查询会员账户调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The caller joins the names with commas, e.g. MemberID & "," & Money gives "select
            ' MemberID,Money from Fin_BalanceAdjustByMemberDV".
            Return "select " + colstring + " from Fin_BalanceAdjustByMemberDV"
        End Function
    End Class
    ''' <summary>
    ''' 往来客户账目调节
    ''' </summary>
    ''' <remarks></remarks>
    Public Class BalanceAdjustByClientDV
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 客户编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientID As String = "ClientID"
        ''' <summary>
        ''' 调节日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 调节原因
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Cause As String = "Cause"
        ''' <summary>
        ''' 金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 科目编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubjectID As String = "SubjectID"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' Column name. The value is what SQL and row lookups use.
        ''' </summary>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 登记人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' This and ClientNameSpell are view columns with no summaries. Their values must match the
        ''' view exactly.
        ''' </summary>
        Public Const ClientName As String = "ClientName"
        Public Const ClientNameSpell As String = "ClientNameSpell"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompany As String = "SubCompany"
        ''' <summary>
        ''' 科目路径
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubjectPath As String = "SubjectPath"
        ''' <summary>
        ''' Shared view name. It must match the select strings below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Fin_BalanceAdjustByClientDV"
        End Function
        ''' <summary>
        ''' 查询往来客户账目调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' No where clause. Callers append one with a leading space.
            Return "select * from Fin_BalanceAdjustByClientDV"
        End Function
        ''' <summary>
        ''' 查询往来客户账目调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' colstring is not checked. Empty or Nothing yields "select  from ...", which the
            ' database rejects.
            Return "select " + colstring + " from Fin_BalanceAdjustByClientDV"
        End Function
    End Class
    ''' <summary>
    ''' 往来供应商账目调节
    ''' </summary>
    ''' <remarks></remarks>
    Public Class BalanceAdjustBySupplierDV
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 供应商编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SupplierID As String = "SupplierID"
        ''' <summary>
        ''' 调节日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 调节原因
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Cause As String = "Cause"
        ''' <summary>
        ''' 金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 科目编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubjectID As String = "SubjectID"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' Column name. Values are used verbatim in SQL text.
        ''' </summary>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 登记人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' This and SupplierNameSpell are view columns with no summaries. Read only through the
        ''' select strings of this class.
        ''' </summary>
        Public Const SupplierName As String = "SupplierName"
        Public Const SupplierNameSpell As String = "SupplierNameSpell"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompany As String = "SubCompany"
        ''' <summary>
        ''' 科目路径
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubjectPath As String = "SubjectPath"
        ''' <summary>
        ''' View name. Keep it identical to the text in the two SelectString
        ''' overloads.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Fin_BalanceAdjustBySupplierDV"
        End Function
        ''' <summary>
        ''' 查询往来供应商账目调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Selects every row and column. The result order is not guaranteed without an appended
            ' order by.
            Return "select * from Fin_BalanceAdjustBySupplierDV"
        End Function
        ''' <summary>
        ''' 查询往来供应商账目调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list goes in unchanged between select and from.
            Return "select " + colstring + " from Fin_BalanceAdjustBySupplierDV"
        End Function
    End Class
    ''' <summary>
    ''' 往来物流公司账目调节
    ''' </summary>
    ''' <remarks></remarks>
    Public Class BalanceAdjustByWuLiuCompanyDV
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 物流公司编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const CompanyID As String = "CompanyID"
        ''' <summary>
        ''' 调节日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 调节原因
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Cause As String = "Cause"
        ''' <summary>
        ''' 金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 科目编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubjectID As String = "SubjectID"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' Column name. Its value is the literal column text.
        ''' </summary>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 登记人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' This and WL_CompanyNameSpell use the WL_ prefix as written in the view. The constant
        ''' names match the column text exactly.
        ''' </summary>
        Public Const WL_CompanyName As String = "WL_CompanyName"
        Public Const WL_CompanyNameSpell As String = "WL_CompanyNameSpell"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompany As String = "SubCompany"
        ''' <summary>
        ''' 科目路径
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubjectPath As String = "SubjectPath"
        ''' <summary>
        ''' View name. The same text appears in both SelectString overloads.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Fin_BalanceAdjustByWuLiuCompanyDV"
        End Function
        ''' <summary>
        ''' 查询往来物流公司账目调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select. Any where clause must be appended with a leading space.
            Return "select * from Fin_BalanceAdjustByWuLiuCompanyDV"
        End Function
        ''' <summary>
        ''' 查询往来物流公司账目调节视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' Same concatenation rule as the other Fin views. An empty list gives invalid SQL.
            Return "select " + colstring + " from Fin_BalanceAdjustByWuLiuCompanyDV"
        End Function
    End Class
End Namespace
