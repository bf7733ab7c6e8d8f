Option Explicit On
Namespace WS
    ''' <summary>
    ''' Client
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Client
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 客户名称
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Name As String = "Name"
        ''' <summary>
        ''' 客户编码
        ''' </summary>
        ''' <remarks></remarks>
        Public Const CustomCode As String = "CustomCode"
        ''' <summary>
        ''' 性别
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Sex As String = "Sex"
        ''' <summary>
        ''' 固定电话
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Tel As String = "Tel"
        ''' <summary>
        ''' 生日
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Birthday As String = "Birthday"
        ''' <summary>
        ''' 手机
        ''' </summary>
        ''' <remarks></remarks>
        Public Const MobileTel As String = "MobileTel"
        ''' <summary>
        ''' 地址
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Address As String = "Address"
        ''' <summary>
        ''' 电邮
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Email As String = "Email"
        ''' <summary>
        ''' 备注
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' DBW密码
        ''' </summary>
        ''' <remarks></remarks>
        Public Const PassWord As String = "PassWord"
        ''' <summary>
        ''' 客户名称拼音缩写
        ''' </summary>
        ''' <remarks></remarks>
        Public Const NameSpell As String = "NameSpell"
        ''' <summary>
        ''' 状态
        ''' </summary>
        ''' <remarks></remarks>
        Public Const State As String = "State"
        ''' <summary>
        ''' 加入日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const JoinDate As String = "JoinDate"
        ''' <summary>
        ''' Table name. It matches the statements below and is the WS_ table, not an
        ''' Oper_ one.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "WS_Client"
        End Function
        ''' <summary>
        ''' 查询客户
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Selects every client row, including the PassWord column. Pass a column list to read
            ' fewer columns.
            Return "select * from WS_Client"
        End Function
        ''' <summary>
        ''' 查询客户
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' e.g. SelectString(id & "," & Name) gives "select id,Name from WS_Client". Empty or
            ' Nothing gives invalid SQL.
            Return "select " + colstring + " from WS_Client"
        End Function
        ''' <summary>
        ''' 更新客户
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Ends with "set ". Without an appended where clause, every client row is changed.
            Return "update WS_Client set "
        End Function
        ''' <summary>
        ''' 删除客户
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Used alone, this removes every client.
            Return "delete from WS_Client"
        End Function
    End Class
    ''' <summary>
    ''' Order
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Order
        ''' <summary>
        ''' 订单ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 单据号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillCode As String = "BillCode"
        ''' <summary>
        ''' 客户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientID As String = "ClientID"
        ''' <summary>
        ''' 订单日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 备注
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 审核时间
        ''' </summary>
        ''' <remarks></remarks>
        Public Const AudDate As String = "AudDate"
        ''' <summary>
        ''' 审核员
        ''' </summary>
        ''' <remarks></remarks>
        Public Const AudOperator As String = "AudOperator"
        ''' <summary>
        ''' SaleBillID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SaleBillID As String = "SaleBillID"
        ''' <summary>
        ''' 状态
        ''' </summary>
        ''' <remarks></remarks>
        Public Const State As String = "State"
        ''' <summary>
        ''' 返现
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Returns As String = "Returns"
        ''' <summary>
        ''' 数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
        ''' <summary>
        ''' 账面金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 实际金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ActualMoney As String = "ActualMoney"
        ''' <summary>
        ''' Table name. It must equal the text in the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "WS_Order"
        End Function
        ''' <summary>
        ''' 查询Order
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select of orders. Append " where ..." with a leading space.
            Return "select * from WS_Order"
        End Function
        ''' <summary>
        ''' 查询Order
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is inserted unchanged.
            Return "select " + colstring + " from WS_Order"
        End Function
        ''' <summary>
        ''' 更新Order
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Assignments follow "set " directly. A where clause limits the rows changed.
            Return "update WS_Order set "
        End Function
        ''' <summary>
        ''' 删除Order
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Deletes every order unless a where clause is appended. Lines in WS_Order_Detail are
            ' not named here.
            Return "delete from WS_Order"
        End Function
    End Class
    ''' <summary>
    ''' Order_Detail
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Order_Detail
        ''' <summary>
        ''' OrderDetailID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
        ''' <summary>
        ''' 定价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Price0 As String = "Price0"
        ''' <summary>
        ''' 账面金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 订货价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Price As String = "Price"
        ''' <summary>
        ''' 折扣
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Discount As String = "Discount"
        ''' <summary>
        ''' 实际金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ActualMoney As String = "ActualMoney"
        ''' <summary>
        ''' BillID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillID As String = "BillID"
        ''' <summary>
        ''' ProductID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ProductID As String = "ProductID"
        ''' <summary>
        ''' Table name. It matches the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "WS_Order_Detail"
        End Function
        ''' <summary>
        ''' 查询Order_Detail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' All order detail rows. Filter on BillID for one order.
            Return "select * from WS_Order_Detail"
        End Function
        ''' <summary>
        ''' 查询Order_Detail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list passes through as given.
            Return "select " + colstring + " from WS_Order_Detail"
        End Function
        ''' <summary>
        ''' 更新Order_Detail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Needs an appended where clause, or every detail line is updated.
            Return "update WS_Order_Detail set "
        End Function
        ''' <summary>
        ''' 删除Order_Detail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Used alone, it removes every order detail row.
            Return "delete from WS_Order_Detail"
        End Function
    End Class
    ''' <summary>
    ''' SaleBill
    ''' </summary>
    ''' <remarks></remarks>
    Public Class SaleBill
        ''' <summary>
        ''' id
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 销售单据号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillCode As String = "BillCode"
        ''' <summary>
        ''' 客户单位
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientID As String = "ClientID"
        ''' <summary>
        ''' 订单号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OrderID As String = "OrderID"
        ''' <summary>
        ''' 仓库
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StoreRoomID As String = "StoreRoomID"
        ''' <summary>
        ''' 分公司
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' 入库日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 登记人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' 备注
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
        ''' <summary>
        ''' 账面金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 实际金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ActualMoney As String = "ActualMoney"
        ''' <summary>
        ''' 返利
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Returns As String = "Returns"
        ''' <summary>
        ''' 审核批准
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Auditing As String = "Auditing"
        ''' <summary>
        ''' 价格类型
        ''' </summary>
        ''' <remarks></remarks>
        Public Const PriceMode As String = "PriceMode"
        ''' <summary>
        ''' 打印次数
        ''' </summary>
        ''' <remarks></remarks>
        Public Const PrintTimes As String = "PrintTimes"
        ''' <summary>
        ''' Table name. It matches the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "WS_SaleBill"
        End Function
        ''' <summary>
        ''' 查询销售单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select of sale bills. No order is guaranteed.
            Return "select * from WS_SaleBill"
        End Function
        ''' <summary>
        ''' 查询销售单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' e.g. SelectString(BillCode & "," & PrintTimes) gives "select BillCode,PrintTimes
            ' from WS_SaleBill".
            Return "select " + colstring + " from WS_SaleBill"
        End Function
        ''' <summary>
        ''' 更新销售单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Caller appends assignments and a where clause. Omitting it updates every bill.
            Return "update WS_SaleBill set "
        End Function
        ''' <summary>
        ''' 删除销售单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Removes every sale bill if no where clause is appended.
            Return "delete from WS_SaleBill"
        End Function
    End Class
    ''' <summary>
    ''' SaleDetail
    ''' </summary>
    ''' <remarks></remarks>
    Public Class SaleDetail
        ''' <summary>
        ''' Row key column.
        ''' </summary>
        Public Const id As String = "id"
        ''' <summary>
        ''' 数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
        ''' <summary>
        ''' 定价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Price0 As String = "Price0"
        ''' <summary>
        ''' 账面金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 销售价格
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Price As String = "Price"
        ''' <summary>
        ''' 折扣
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Discount As String = "Discount"
        ''' <summary>
        ''' 实际金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ActualMoney As String = "ActualMoney"
        ''' <summary>
        ''' Column for the owning bill. The constant gives only its name, so any join on it is
        ''' written by the caller.
        ''' </summary>
        Public Const BillID As String = "BillID"
        ''' <summary>
        ''' 商品
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ProductID As String = "ProductID"
        ''' <summary>
        ''' 仓库
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StoreRoomID As String = "StoreRoomID"
        ''' <summary>
        ''' SupplierID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SupplierID As String = "SupplierID"
        ''' <summary>
        ''' Table name. It matches the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "WS_SaleDetail"
        End Function
        ''' <summary>
        ''' 查询销售单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' All sale detail rows. Filter on BillID for one bill.
            Return "select * from WS_SaleDetail"
        End Function
        ''' <summary>
        ''' 查询销售单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is inserted verbatim.
            Return "select " + colstring + " from WS_SaleDetail"
        End Function
        ''' <summary>
        ''' 更新销售单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' A where clause must follow the assignments to limit the update.
            Return "update WS_SaleDetail set "
        End Function
        ''' <summary>
        ''' 删除销售单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Used alone, it deletes every sale detail row.
            Return "delete from WS_SaleDetail"
        End Function
    End Class
End Namespace
