Option Explicit On
Namespace Oper
    ''' <summary>
    ''' Column and table names for Oper_ProductInfo. Unlike the Fin views, this class also supplies
    ''' update and delete text.
    ''' </summary>
    Public Class ProductInfo
        ''' <summary>
        ''' ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 条码
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BarCode As String = "BarCode"
        ''' <summary>
        ''' ISBN
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ISBN As String = "ISBN"
        ''' <summary>
        ''' 编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const CustomCode As String = "CustomCode"
        ''' <summary>
        ''' 书名
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Name As String = "Name"
        ''' <summary>
        ''' 别名
        ''' </summary>
        ''' <remarks></remarks>
        Public Const AnotherName As String = "AnotherName"
        ''' <summary>
        ''' 主题词
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Subject As String = "Subject"
        ''' <summary>
        ''' 定价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Price0 As String = "Price0"
        ''' <summary>
        ''' 作者
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Author As String = "Author"
        ''' <summary>
        ''' 出版社
        ''' </summary>
        ''' <remarks></remarks>
        Public Const PublishingCompany As String = "PublishingCompany"
        ''' <summary>
        ''' 开本格式
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SizeFormat As String = "SizeFormat"
        ''' <summary>
        ''' 版次
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Revision As String = "Revision"
        ''' <summary>
        ''' 名称拼音
        ''' </summary>
        ''' <remarks></remarks>
        Public Const NameSpell As String = "NameSpell"
        ''' <summary>
        ''' 累积采购数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const InQuantity As String = "InQuantity"
        ''' <summary>
        ''' 累积采购总账价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const InMoney As String = "InMoney"
        ''' <summary>
        ''' 累积采购总实价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const InActualMoney As String = "InActualMoney"
        ''' <summary>
        ''' 最后入库日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const LastInDate As String = "LastInDate"
        ''' <summary>
        ''' 最后入库折扣
        ''' </summary>
        ''' <remarks></remarks>
        Public Const LastInDiscount As String = "LastInDiscount"
        ''' <summary>
        ''' 上次入库价格
        ''' </summary>
        ''' <remarks></remarks>
        Public Const LastInPrice As String = "LastInPrice"
        ''' <summary>
        ''' 平均采购价格
        ''' </summary>
        ''' <remarks></remarks>
        Public Const AveragePurchasePrice As String = "AveragePurchasePrice"
        ''' <summary>
        ''' 仓存数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StockQuantity As String = "StockQuantity"
        ''' <summary>
        ''' 总仓存账面价值
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StockMoney As String = "StockMoney"
        ''' <summary>
        ''' 总仓存实际价值
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StockActualMoney As String = "StockActualMoney"
        ''' <summary>
        ''' 组级别1
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GroupID1 As String = "GroupID1"
        ''' <summary>
        ''' 组路径1
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GroupPath1 As String = "GroupPath1"
        ''' <summary>
        ''' 组级别2
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GroupID2 As String = "GroupID2"
        ''' <summary>
        ''' 组路径2
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GroupPath2 As String = "GroupPath2"
        ''' <summary>
        ''' 组级别3
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GroupID3 As String = "GroupID3"
        ''' <summary>
        ''' 组路径3
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GroupPath3 As String = "GroupPath3"
        ''' <summary>
        ''' 状态
        ''' </summary>
        ''' <remarks></remarks>
        Public Const State As String = "State"
        ''' <summary>
        ''' 供应商数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SupplierCount As String = "SupplierCount"
        ''' <summary>
        ''' 创建时间
        ''' </summary>
        ''' <remarks></remarks>
        Public Const CreatTime As String = "CreatTime"
        ''' <summary>
        ''' 分公司ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' 有效期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ValidPeriod As String = "ValidPeriod"
        ''' <summary>
        ''' 备注
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 重点颜色
        ''' </summary>
        ''' <remarks></remarks>
        Public Const KeyColor As String = "KeyColor"
        ''' <summary>
        ''' 唯一ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const UniqueID As String = "UniqueID"
        ''' <summary>
        ''' 重币重册
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ZBCS As String = "ZBCS"
        ''' <summary>
        ''' Column name only. No type or date format is fixed by this constant.
        ''' </summary>
        Public Const PublishingDate As String = "PublishingDate"
        ''' <summary>
        ''' 全部供应商ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const AllSupplierID As String = "AllSupplierID"
        ''' <summary>
        ''' 最后供应商ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const LastSupplierID As String = "LastSupplierID"
        ''' <summary>
        ''' 最后供应商
        ''' </summary>
        ''' <remarks></remarks>
        Public Const LastSupplierName As String = "LastSupplierName"
        ''' <summary>
        ''' Table name. Update and delete text below embed the same name.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_ProductInfo"
        End Function
        ''' <summary>
        ''' 查询基础资料商品
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Selects all columns of every product. Append " where ..." to limit rows.
            Return "select * from Oper_ProductInfo"
        End Function
        ''' <summary>
        ''' 查询基础资料商品
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' e.g. SelectString(BarCode & "," & Name) gives "select BarCode,Name from
            ' Oper_ProductInfo".
            Return "select " + colstring + " from Oper_ProductInfo"
        End Function
        ''' <summary>
        ''' 更新基础资料商品
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Ends with "set " so assignments follow directly. A where clause must be appended or
            ' every product row is changed, e.g. UpdateString() & State & "=1 where id=9".
            Return "update Oper_ProductInfo set "
        End Function
        ''' <summary>
        ''' 删除基础资料商品
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Used alone, this removes every row of the table. Callers append " where ..." with a
            ' leading space.
            Return "delete from Oper_ProductInfo"
        End Function
    End Class
    ''' <summary>
    ''' Per-storeroom stock rows for a product. Each constant names a column; the class enforces no
    ''' uniqueness of the ProductID and StoreRoomID pair.
    ''' </summary>
    Public Class ProductStockByStoreRoom
        ''' <summary>
        ''' ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 商品ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ProductID As String = "ProductID"
        ''' <summary>
        ''' 仓库ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StoreRoomID As String = "StoreRoomID"
        ''' <summary>
        ''' 仓存数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StockQuantity As String = "StockQuantity"
        ''' <summary>
        ''' 库位
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Depository As String = "Depository"
        ''' <summary>
        ''' 最小库存
        ''' </summary>
        ''' <remarks></remarks>
        Public Const MinStock As String = "MinStock"
        ''' <summary>
        ''' 最大库存
        ''' </summary>
        ''' <remarks></remarks>
        Public Const MaxStock As String = "MaxStock"
        ''' <summary>
        ''' 零售折扣
        ''' </summary>
        ''' <remarks></remarks>
        Public Const RetailDiscount As String = "RetailDiscount"
        ''' <summary>
        ''' 零售价格
        ''' </summary>
        ''' <remarks></remarks>
        Public Const RetailPrice As String = "RetailPrice"
        ''' <summary>
        ''' 批发折扣
        ''' </summary>
        ''' <remarks></remarks>
        Public Const WholesaleDiscount As String = "WholesaleDiscount"
        ''' <summary>
        ''' 批发价格
        ''' </summary>
        ''' <remarks></remarks>
        Public Const WholesalePrice As String = "WholesalePrice"
        ''' <summary>
        ''' 盘点编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const TakeStockKeyName As String = "TakeStockKeyName"
        ''' <summary>
        ''' 盘点时间
        ''' </summary>
        ''' <remarks></remarks>
        Public Const TakeStockDate As String = "TakeStockDate"
        ''' <summary>
        ''' 盘点数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const TakeStockQuantity As String = "TakeStockQuantity"
        ''' <summary>
        ''' Table name. Update and delete text below use the same name.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_ProductStockByStoreRoom"
        End Function
        ''' <summary>
        ''' 查询仓库商品数量
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select across all storerooms. Filter on StoreRoomID or ProductID by
            ' appending a where clause.
            Return "select * from Oper_ProductStockByStoreRoom"
        End Function
        ''' <summary>
        ''' 查询仓库商品数量
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is inserted verbatim. An empty argument gives "select  from ...".
            Return "select " + colstring + " from Oper_ProductStockByStoreRoom"
        End Function
        ''' <summary>
        ''' 更新仓库商品数量
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Trailing space after set lets the caller append e.g. StockQuantity & "=5 where
            ' id=2". Omitting the where updates every row.
            Return "update Oper_ProductStockByStoreRoom set "
        End Function
        ''' <summary>
        ''' 删除仓库商品数量
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' No where clause. On its own it empties the table.
            Return "delete from Oper_ProductStockByStoreRoom"
        End Function
    End Class
    ''' <summary>
    ''' PublishingCompany
    ''' </summary>
    ''' <remarks></remarks>
    Public Class PublishingCompany
        ''' <summary>
        ''' The constants of this class carry no summaries. Each value is the literal column name.
        ''' </summary>
        Public Const id As String = "id"
        Public Const SN As String = "SN"
        Public Const Name As String = "Name"
        Public Const Address As String = "Address"
        Public Const PostCode As String = "PostCode"
        Public Const Tel As String = "Tel"
        Public Const Corporation As String = "Corporation"
        Public Const Linkman As String = "Linkman"
        Public Const BizTel As String = "BizTel"
        Public Const BizFax As String = "BizFax"
        ''' <summary>
        ''' Column name only. What it refers to is not defined in this class.
        ''' </summary>
        Public Const GroupID As String = "GroupID"
        ''' <summary>
        ''' Table name. It must match the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_PublishingCompany"
        End Function
        ''' <summary>
        ''' 查询出版社
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Selects every publisher row. Append " where ..." to filter.
            Return "select * from Oper_PublishingCompany"
        End Function
        ''' <summary>
        '''查询出版社
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is passed through as given.
            Return "select " + colstring + " from Oper_PublishingCompany"
        End Function
        ''' <summary>
        ''' 更新出版社
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Caller appends assignments and a where clause. Without the where, all publishers are
            ' updated.
            Return "update Oper_PublishingCompany set "
        End Function
        ''' <summary>
        ''' 删除出版社
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Deletes every publisher unless a where clause is appended.
            Return "delete from Oper_PublishingCompany"
        End Function
    End Class
    ''' <summary>
    ''' SaleBill
    ''' </summary>
    ''' <remarks></remarks>
    Public Class RetailBill
        ''' <summary>
        ''' Key column name.
        ''' </summary>
        Public Const id As String = "id"
        ''' <summary>
        ''' 单据号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillCode As String = "BillCode"
        ''' <summary>
        ''' 客户单位
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientID As String = "ClientID"
        ''' <summary>
        ''' Column name. The value is the literal text used in SQL.
        ''' </summary>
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
        ''' 出库日期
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
        ''' 其它金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OtherMoney As String = "OtherMoney"
        ''' <summary>
        ''' 成交金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const DealMoney As String = "DealMoney"
        ''' <summary>
        ''' 现金
        ''' </summary>
        ''' <remarks></remarks>
        Public Const XianJin As String = "XianJin"
        ''' <summary>
        ''' 收款方式1
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GatheringType As String = "GatheringType"
        ''' <summary>
        ''' 其它收款1
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OtherShouKuan As String = "OtherShouKuan"
        ''' <summary>
        ''' 收款方式2
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GatheringType2 As String = "GatheringType2"
        ''' <summary>
        ''' 其它收款2
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OtherShouKuan2 As String = "OtherShouKuan2"
        ''' <summary>
        ''' 收款方式3
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GatheringType3 As String = "GatheringType3"
        ''' <summary>
        ''' 其它收款3
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OtherShouKuan3 As String = "OtherShouKuan3"
        ''' <summary>
        ''' FromMoney
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FromMoney As String = "FromMoney"
        ''' <summary>
        ''' ToMoney
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ToMoney As String = "ToMoney"
        ''' <summary>
        ''' MemberPoint
        ''' </summary>
        ''' <remarks></remarks>
        Public Const MemberPoint As String = "MemberPoint"
        ''' <summary>
        ''' SalesMan
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SalesMan As String = "SalesMan"
        ''' <summary>
        ''' Auditing
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Auditing As String = "Auditing"
        ''' <summary>
        ''' Invoice
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Invoice As String = "Invoice"
        ''' <summary>
        ''' Returns
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Returns As String = "Returns"
        ''' <summary>
        ''' Table name. The same text is embedded in the four statement builders
        ''' below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_RetailBill"
        End Function
        ''' <summary>
        ''' 查询零售单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select of retail bills. Append a where clause with a leading space.
            Return "select * from Oper_RetailBill"
        End Function
        ''' <summary>
        ''' 查询零售单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' e.g. SelectString(BillCode & "," & DealMoney) gives "select BillCode,DealMoney from
            ' Oper_RetailBill".
            Return "select " + colstring + " from Oper_RetailBill"
        End Function
        ''' <summary>
        ''' 更新零售单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Assignments follow "set " directly. A where clause is needed to limit the rows
            ' changed.
            Return "update Oper_RetailBill set "
        End Function
        ''' <summary>
        ''' 删除零售单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Removes every retail bill if used without an appended where clause. Detail rows live
            ' in Oper_RetailDetail and are not named here.
            Return "delete from Oper_RetailBill"
        End Function
    End Class
    ''' <summary>
    ''' SaleDetail
    ''' </summary>
    ''' <remarks></remarks>
    Public Class RetailDetail
        ''' <summary>
        ''' 出库单ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillID As String = "BillID"
        ''' <summary>
        ''' Row key column.
        ''' </summary>
        Public Const id As String = "id"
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
        ''' 数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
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
        ''' Table name. It matches the statement text below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_RetailDetail"
        End Function
        ''' <summary>
        ''' 查询零售单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Selects all detail rows. Filter by BillID to get one bill's lines.
            Return "select * from Oper_RetailDetail"
        End Function
        ''' <summary>
        ''' 查询零售单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is inserted unchanged.
            Return "select " + colstring + " from Oper_RetailDetail"
        End Function
        ''' <summary>
        ''' 更新零售单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Needs an appended where clause, or every detail line is updated.
            Return "update Oper_RetailDetail set "
        End Function
        ''' <summary>
        ''' Deletes every retail detail row unless a where clause such as " where BillID=7" is
        ''' appended.
        ''' </summary>
        Public Shared Function DeleteString() As String
            Return "delete from Oper_RetailDetail"
        End Function
    End Class
    ''' <summary>
    ''' 销售促销
    ''' </summary>
    ''' <remarks></remarks>
    Public Class SalesPromotion
        ''' <summary>
        ''' 促销编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 促销名称
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Name As String = "Name"
        ''' <summary>
        ''' 时间类型(时间段/周期时间)
        ''' </summary>
        ''' <remarks></remarks>
        Public Const TimeType As String = "TimeType"
        ''' <summary>
        ''' 时间内容
        ''' </summary>
        ''' <remarks></remarks>
        Public Const TimeContent As String = "TimeContent"
        ''' <summary>
        ''' 开始日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BeginDate As String = "BeginDate"
        ''' <summary>
        ''' 结束日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const EndDate As String = "EndDate"
        ''' <summary>
        ''' 适用类型(商品/客户/会员)
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Type As String = "Type"
        ''' <summary>
        ''' 对象名称
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ObjectName As String = "ObjectName"
        ''' <summary>
        ''' 对象全称
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ObjectFullName As String = "ObjectFullName"
        ''' <summary>
        ''' 促销折扣
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Discount As String = "Discount"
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
        ''' Table name. The same name appears in the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_SalesPromotion"
        End Function
        ''' <summary>
        ''' 查询销售促销
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select of promotions. Append a where clause with a leading space.
            Return "select * from Oper_SalesPromotion"
        End Function
        ''' <summary>
        ''' 查询销售促销
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is passed through as given. Empty or Nothing gives invalid SQL.
            Return "select " + colstring + " from Oper_SalesPromotion"
        End Function
        ''' <summary>
        ''' 更新销售促销
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Caller supplies assignments and a where clause after "set ".
            Return "update Oper_SalesPromotion set "
        End Function
        ''' <summary>
        ''' 删除销售促销
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Used alone, it deletes every promotion.
            Return "delete from Oper_SalesPromotion"
        End Function
    End Class
    ''' <summary>
    ''' 盘点单
    ''' </summary>
    ''' <remarks></remarks>
    Public Class TakeStock_Bill
        ''' <summary>
        ''' 盘点ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 盘点单据号(自动生成)
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillCode As String = "BillCode"
        ''' <summary>
        ''' 盘点批号(Blog日志上的一个批号)
        ''' </summary>
        ''' <remarks></remarks>
        Public Const KeyName As String = "KeyName"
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
        ''' 盘点日期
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
        ''' 审核批准
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Auditing As String = "Auditing"
        ''' <summary>
        ''' Table name. It must match the statement text below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_TakeStock_Bill"
        End Function
        ''' <summary>
        ''' 查询盘点Bill
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' All stocktaking bills. No order is guaranteed.
            Return "select * from Oper_TakeStock_Bill"
        End Function
        ''' <summary>
        ''' 查询盘点Bill
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' e.g. SelectString(BillCode & "," & KeyName) gives "select BillCode,KeyName from
            ' Oper_TakeStock_Bill".
            Return "select " + colstring + " from Oper_TakeStock_Bill"
        End Function
        ''' <summary>
        ''' 更新盘点Bill
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' A where clause must be appended to update a single bill.
            Return "update Oper_TakeStock_Bill set "
        End Function
        ''' <summary>
        ''' 删除盘点Bill
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Without a where clause, every stocktaking bill is removed.
            Return "delete from Oper_TakeStock_Bill"
        End Function
    End Class
    ''' <summary>
    ''' 盘点明细
    ''' </summary>
    ''' <remarks></remarks>
    Public Class TakeStock_Detail
        ''' <summary>
        ''' 所属盘点单ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillID As String = "BillID"
        ''' <summary>
        ''' Row key column.
        ''' </summary>
        Public Const id As String = "id"
        ''' <summary>
        ''' 实点数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
        ''' <summary>
        ''' 溢出数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const IncreasingQuantity As String = "IncreasingQuantity"
        ''' <summary>
        ''' 短缺数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const DecreasingQuantity As String = "DecreasingQuantity"
        ''' <summary>
        ''' 系统帐面数量(实点时)
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SysQuantity As String = "SysQuantity"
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
        ''' 供应商
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SupplierID As String = "SupplierID"
        ''' <summary>
        ''' 库位
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Depository As String = "Depository"
        ''' <summary>
        ''' Table name. It matches the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_TakeStock_Detail"
        End Function
        ''' <summary>
        ''' 查询盘点detail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' All detail rows across bills. Filter on BillID for one bill.
            Return "select * from Oper_TakeStock_Detail"
        End Function
        ''' <summary>
        ''' 查询盘点detail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is inserted verbatim.
            Return "select " + colstring + " from Oper_TakeStock_Detail"
        End Function
        ''' <summary>
        ''' 更新盘点detail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Assignments follow "set ". Add a where clause to limit the rows changed.
            Return "update Oper_TakeStock_Detail set "
        End Function
        ''' <summary>
        ''' 删除盘点detail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Deletes every stocktaking detail row unless a where clause is appended.
            Return "delete from Oper_TakeStock_Detail"
        End Function
    End Class
    ''' <summary>
    ''' 盘点记录
    ''' </summary>
    ''' <remarks></remarks>
    Public Class TakeStock_Record
        ''' <summary>
        ''' 盘点ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 盘点批号(Blog日志上的一个批号)
        ''' </summary>
        ''' <remarks></remarks>
        Public Const KeyName As String = "KeyName"
        ''' <summary>
        ''' 仓库
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StoreRoomID As String = "StoreRoomID"
        ''' <summary>
        ''' 库存开始快照时间
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BeginDate As String = "BeginDate"
        ''' <summary>
        ''' 开始仓存数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BeginStockQuantity As String = "BeginStockQuantity"
        ''' <summary>
        ''' 开始仓存金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BeginStockMoney As String = "BeginStockMoney"
        ''' <summary>
        ''' 开始仓存实际金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BeginStockActualMoney As String = "BeginStockActualMoney"
        ''' <summary>
        ''' 库存结束快照时间
        ''' </summary>
        ''' <remarks></remarks>
        Public Const EndDate As String = "EndDate"
        ''' <summary>
        ''' 结束仓存数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const EndStockQuantity As String = "EndStockQuantity"
        ''' <summary>
        ''' 结束仓存金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const EndStockMoney As String = "EndStockMoney"
        ''' <summary>
        ''' 结束仓存实际金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const EndStockActualMoney As String = "EndStockActualMoney"
        ''' <summary>
        ''' 是否已结束
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Finished As String = "Finished"
        ''' <summary>
        ''' 说明
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' Table name. The same text is used in the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_TakeStock_Record"
        End Function
        ''' <summary>
        ''' 查询盘点Record
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' All stocktaking records. Append a where clause to select by KeyName or StoreRoomID.
            Return "select * from Oper_TakeStock_Record"
        End Function
        ''' <summary>
        ''' 查询盘点Record
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list passes through unchanged.
            Return "select " + colstring + " from Oper_TakeStock_Record"
        End Function
        ''' <summary>
        ''' 更新盘点Record
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Without an appended where clause, every record is changed.
            Return "update Oper_TakeStock_Record set "
        End Function
        ''' <summary>
        ''' 删除盘点Record
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Used alone, it empties the record table.
            Return "delete from Oper_TakeStock_Record"
        End Function
    End Class
    ''' <summary>
    ''' WholesaleBill
    ''' </summary>
    ''' <remarks></remarks>
    Public Class WholesaleBill
        ''' <summary>
        ''' Key column name.
        ''' </summary>
        Public Const id As String = "id"
        ''' <summary>
        ''' 单据号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillCode As String = "BillCode"
        ''' <summary>
        ''' 客户单位
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientID As String = "ClientID"
        ''' <summary>
        ''' Column name. Its value is the literal SQL column.
        ''' </summary>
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
        ''' 其它金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OtherMoney As String = "OtherMoney"
        ''' <summary>
        ''' 成交金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const DealMoney As String = "DealMoney"
        ''' <summary>
        ''' 返利
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Returns As String = "Returns"
        ''' <summary>
        ''' 业务员
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SalesMan As String = "SalesMan"
        ''' <summary>
        ''' 付款方式
        ''' </summary>
        ''' <remarks></remarks>
        Public Const PaymentMode As String = "PaymentMode"
        ''' <summary>
        ''' 运输方式
        ''' </summary>
        ''' <remarks></remarks>
        Public Const TransportMode As String = "TransportMode"
        ''' <summary>
        ''' 运输备注
        ''' </summary>
        ''' <remarks></remarks>
        Public Const TransportDescription As String = "TransportDescription"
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
        ''' 优先级别
        ''' </summary>
        ''' <remarks></remarks>
        Public Const PriorityLevel As String = "PriorityLevel"
        ''' <summary>
        ''' 状态
        ''' </summary>
        ''' <remarks></remarks>
        Public Const State As String = "State"
        ''' <summary>
        ''' 对账
        ''' </summary>
        ''' <remarks></remarks>
        Public Const DuiZhang As String = "DuiZhang"
        ''' <summary>
        ''' Table name. It must match the statement text below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_WholesaleBill"
        End Function
        ''' <summary>
        ''' 查询批发单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select of wholesale bills. Append a where clause with a leading space.
            Return "select * from Oper_WholesaleBill"
        End Function
        ''' <summary>
        ''' 查询批发单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' e.g. SelectString(BillCode & "," & State) gives "select BillCode,State from
            ' Oper_WholesaleBill".
            Return "select " + colstring + " from Oper_WholesaleBill"
        End Function
        ''' <summary>
        ''' 更新批发单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Caller appends assignments and a where clause. Omitting the where updates every
            ' bill.
            Return "update Oper_WholesaleBill set "
        End Function
        ''' <summary>
        ''' 删除批发单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Removes every wholesale bill if no where clause is appended.
            Return "delete from Oper_WholesaleBill"
        End Function
    End Class
    ''' <summary>
    ''' WholesaleDetail
    ''' </summary>
    ''' <remarks></remarks>
    Public Class WholesaleDetail
        ''' <summary>
        ''' Column for the owning bill.
        ''' </summary>
        Public Const BillID As String = "BillID"
        ''' <summary>
        ''' Row key column.
        ''' </summary>
        Public Const id As String = "id"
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
        ''' 数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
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
        ''' Column name. The value is the literal column text.
        ''' </summary>
        Public Const SupplierID As String = "SupplierID"
        ''' <summary>
        ''' 订单号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OrderID As String = "OrderID"
        ''' <summary>
        ''' 订单单据号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OrderBillID As String = "OrderBillID"
        ''' <summary>
        ''' 订单ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OrderDetailID As String = "OrderDetailID"
        ''' <summary>
        ''' 库位
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Depository As String = "Depository"
        ''' <summary>
        ''' 说明
        ''' </summary>
        ''' <remarks></remarks>
        Public Const DetailRemark As String = "DetailRemark"
        ''' <summary>
        ''' Table name. It matches the statements below.
        ''' </summary>
        Overloads Shared Function [ToString]() As String
            Return "Oper_WholesaleDetail"
        End Function
        ''' <summary>
        ''' 查询批发单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' All wholesale detail rows. Filter on BillID for one bill.
            Return "select * from Oper_WholesaleDetail"
        End Function
        ''' <summary>
        ''' 查询批发单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is inserted as given.
            Return "select " + colstring + " from Oper_WholesaleDetail"
        End Function
        ''' <summary>
        ''' 更新批发单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' A where clause is needed after the assignments to limit the update.
            Return "update Oper_WholesaleDetail set "
        End Function
        ''' <summary>
        ''' 删除批发单明细
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Used alone, it deletes every wholesale detail row.
            Return "delete from Oper_WholesaleDetail"
        End Function
    End Class
    ''' <summary>
    ''' WholesaleOrderBill
    ''' </summary>
    ''' <remarks></remarks>
    Public Class WholesaleOrderBill
        ''' <summary>
        ''' 批发订单ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 批发单据号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillCode As String = "BillCode"
        ''' <summary>
        ''' 批发客户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientID As String = "ClientID"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' 指定仓库
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StoreRoomID As String = "StoreRoomID"
        ''' <summary>
        ''' 批发时间
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 登记员
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' 说明
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 总数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
        ''' <summary>
        ''' 总实价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 总价值
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ActualMoney As String = "ActualMoney"
        ''' <summary>
        ''' 状态
        ''' </summary>
        ''' <remarks></remarks>
        Public Const State As String = "State"
        ''' <summary>
        ''' 订单类型
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BillType As String = "BillType"
        ''' <summary>
        ''' ToString
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' Returns the table name embedded in the statements below.
            Return "Oper_WholesaleOrderBill"
        End Function
        ''' <summary>
        ''' 查询WholesaleOrderBill
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select of order bills.
            Return "select * from Oper_WholesaleOrderBill"
        End Function
        ''' <summary>
        ''' 查询WholesaleOrderBill
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list goes in unchanged. Empty input gives invalid SQL.
            Return "select " + colstring + " from Oper_WholesaleOrderBill"
        End Function
        ''' <summary>
        ''' 更新WholesaleOrderBill
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Needs an appended where clause, or all order bills are changed.
            Return "update Oper_WholesaleOrderBill set "
        End Function
        ''' <summary>
        ''' 删除WholesaleOrderBill
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Without a where clause, every order bill is removed.
            Return "delete from Oper_WholesaleOrderBill"
        End Function
    End Class
    ''' <summary>
    ''' WholesaleOrderDetail
    ''' </summary>
    ''' <remarks></remarks>
    Public Class WholesaleOrderDetail
        ''' <summary>
        ''' Column for the owning order bill.
        ''' </summary>
        Public Const BillID As String = "BillID"
        ''' <summary>
        ''' WholesaleOrderDetailID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 单价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Price0 As String = "Price0"
        ''' <summary>
        ''' 账面金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Money As String = "Money"
        ''' <summary>
        ''' 批发折后单价
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Price As String = "Price"
        ''' <summary>
        ''' 批发折扣
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Discount As String = "Discount"
        ''' <summary>
        ''' 实际金额
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ActualMoney As String = "ActualMoney"
        ''' <summary>
        ''' 批发数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Quantity As String = "Quantity"
        ''' <summary>
        ''' 商品ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ProductID As String = "ProductID"
        ''' <summary>
        ''' 指定仓库
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StoreRoomID As String = "StoreRoomID"
        ''' <summary>
        ''' 供应商ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GroupID As String = "GroupID"
        ''' <summary>
        ''' 说明
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Remark As String = "Remark"
        ''' <summary>
        ''' 订单商品类型
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OrderType As String = "OrderType"
        ''' <summary>
        ''' ToString
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' Returns the table name embedded in the statements below.
            Return "Oper_WholesaleOrderDetail"
        End Function
        ''' <summary>
        ''' 查询WholesaleOrderDetail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' All order detail rows. Filter on BillID for one order.
            Return "select * from Oper_WholesaleOrderDetail"
        End Function
        ''' <summary>
        ''' 查询WholesaleOrderDetail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list passes through as given.
            Return "select " + colstring + " from Oper_WholesaleOrderDetail"
        End Function
        ''' <summary>
        ''' 更新WholesaleOrderDetail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Assignments follow "set ". Add a where clause to update selected lines only.
            Return "update Oper_WholesaleOrderDetail set "
        End Function
        ''' <summary>
        ''' 删除WholesaleOrderDetail
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Deletes every order detail unless a where clause is appended.
            Return "delete from Oper_WholesaleOrderDetail"
        End Function
    End Class
    ''' <summary>
    ''' 标识补货验证单
    ''' </summary>
    ''' <remarks></remarks>
    Public Class WholesaleOrderValidate_Bill
        ''' <summary>
        ''' 标识配货验证单
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 导入文件名
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FileName As String = "FileName"
        ''' <summary>
        ''' 日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const [Date] As String = "Date"
        ''' <summary>
        ''' 批发客户
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientID As String = "ClientID"
        ''' <summary>
        ''' 分支机构
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' 登记员
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Recorder As String = "Recorder"
        ''' <summary>
        ''' 仓库
        ''' </summary>
        ''' <remarks></remarks>
        Public Const StoreRoomID As String = "StoreRoomID"
        ''' <summary>
        ''' ToString
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' Returns the table name embedded in the statements below.
            Return "Oper_WholesaleOrderValidate_Bill"
        End Function
        ''' <summary>
        ''' 查询补货验证单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select of validation bills.
            Return "select * from Oper_WholesaleOrderValidate_Bill"
        End Function
        ''' <summary>
        ''' 查询补货验证单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list is inserted verbatim.
            Return "select " + colstring + " from Oper_WholesaleOrderValidate_Bill"
        End Function
        ''' <summary>
        ''' 更新补货验证单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' A where clause must follow the assignments to limit the update.
            Return "update Oper_WholesaleOrderValidate_Bill set "
        End Function
        ''' <summary>
        ''' 删除补货验证单
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Used alone, it removes every validation bill.
            Return "delete from Oper_WholesaleOrderValidate_Bill"
        End Function

    End Class
    ''' <summary>
    ''' 标识批发配货验证详细单
    ''' </summary>
    ''' <remarks></remarks>
    Public Class WholesaleOrderValidate_Detail
        ''' <summary>
        ''' 批发配货验证单详细ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' Column for the owning validation bill.
        ''' </summary>
        Public Const BillID As String = "BillID"
        ''' <summary>
        ''' 商品ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ProductID As String = "ProductID"
        ''' <summary>
        ''' 条码
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BarCode As String = "BarCode"
        ''' <summary>
        ''' 商品名称
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OrderProductName As String = "OrderProductName"
        ''' <summary>
        ''' 订货数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const OrderQuantity As String = "OrderQuantity"
        ''' <summary>
        ''' 上次配出或未配出日期
        ''' </summary>
        ''' <remarks></remarks>
        Public Const LastSaleTime As String = "LastSaleTime"
        ''' <summary>
        ''' 配出数量
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SaleQuantity As String = "SaleQuantity"
        ''' <summary>
        ''' 状态
        ''' </summary>
        ''' <remarks></remarks>
        Public Const State As String = "State"
        ''' <summary>
        ''' ToString
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' Returns the table name embedded in the statements below.
            Return "Oper_WholesaleOrderValidate_Detail"
        End Function
        ''' <summary>
        ''' 查询补货确认
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' All validation detail rows. Filter on BillID for one bill.
            Return "select * from Oper_WholesaleOrderValidate_Detail"
        End Function
        ''' <summary>
        ''' 查询补货确认
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' e.g. SelectString(OrderQuantity & "," & SaleQuantity) gives "select
            ' OrderQuantity,SaleQuantity from Oper_WholesaleOrderValidate_Detail".
            Return "select " + colstring + " from Oper_WholesaleOrderValidate_Detail"
        End Function
        ''' <summary>
        ''' 更新补货确认
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UpdateString() As String
            ' Caller appends assignments and a where clause.
            Return "update Oper_WholesaleOrderValidate_Detail set "
        End Function
        ''' <summary>
        ''' 删除补货确认
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteString() As String
            ' Deletes every validation detail row unless a where clause is appended.
            Return "delete from Oper_WholesaleOrderValidate_Detail"
        End Function
    End Class

End Namespace
