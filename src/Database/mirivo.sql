-- mirivo: database schema for Microsoft SQL Server (database name: mirivo).
-- Batches are separated by lines holding only GO. The SQL Server stand-in
-- (stubs/sqlserver/) loads this file into a new SQLite file on first start.
--
-- Seed rows: one 系统参数 row, one 公司资料 row, one warehouse (主仓库), one product category,
-- the administrator role (角色ID 1, every permission name the code tests),
-- the administrator user, and one numbering row per document kind.
--
-- Administrator login:  user name  admin   password  admin888
--
-- One name per table and per column. The first commit named the same table
-- and column differently in different files; each given SQL statement in src/
-- now uses the names below. A table's name is the one with the most columns
-- and statements; a column's name is the one most statements use (ties: the
-- name the chosen table already used, else the clearer one). Where two
-- statements pass different columns to the same helper in the same place,
-- they are one column (商品类别表.father). Case-only differences (ID/id) are
-- one name.
--
-- Renamed tables (old name -> name used now)
--   shangp, 公司_商品资料表, tb_产品, 商品, 货品, data_products,
--   订单缓冲_采购数量表                                -> 商品表
--   公司_商品类别表, product_kind                      -> 商品类别表
--   yanse                                             -> 颜色
--   danwei                                            -> 单位表
--   供应商表, tCustomer                               -> 公司_客户供应商表
--   data_仓库, 库存                                   -> 仓库
--   商品库存存放表, 仓库库存表, 订单缓冲_采购仓库表    -> cangku
--   tb_进货单, 采购_主单                              -> 单据订单表
--   单据订单附加表, 购货单明细表                      -> 采购_副单
--   订单, 单据                                        -> 前台销售_历史订单
--   订单明细, 前台销售_历史订单_明细, 销售明细表       -> 销售明细
--   tSaleOrderDeleted, inventory                      -> 库存调整order
--   sale_detail                                       -> 库存调整明细
--   vvip, VIP, 会员信息                               -> vip
--   t_内部企业信息                                    -> 公司资料
--
-- Renamed columns (table: old -> new)
--   商品表: 编号, 商品ID, id -> ID; 所属一级分类, kind, 仓库id (采购数量表) -> 类别;
--     名称 -> 商品名称; 最小单位 -> 单位; 供应商ID, 客户id -> 供应商;
--     规格 -> 规格型号; 数量 (采购数量表) -> 会员价; bohuojia, 进货价, cost -> 预设进货价;
--     最大库存 -> 库存上限; 最小库存 -> 库存下限; 编码, 商品编号, 货品编号 -> 商品编码;
--     条码, 商品id (采购数量表), bar_code (pr.) -> 商品条码;
--     shangjia, ssxj, 在售, 是否在库存显示 -> 是否上架; tejia, 特价商品, 商品折扣 -> 是否特价;
--     leishoujia -> 销售价; 规格颜色, 商品颜色_id -> 颜色; ssxsfd, 商品折扣率 -> 销售折扣;
--     jifen -> 积分; 生产日期 -> 制单时间; beizhu -> 备注; 库存数, 库存数量 -> 库存
--   商品类别表: 商品类别ID, 最后一级 -> ID; ssfl1, name -> 类别名称;
--     Top, 等级, 排列顺序, 序列号 -> father (parent category id; Top is reserved in T-SQL)
--   颜色: NAME2 -> 颜色        单位表: NAME2 -> 单位
--   公司_客户供应商表: gysID -> ID; 供应商, full_name -> gysmc
--   仓库: 仓库类型 -> 仓库名称
--   cangku: 商品编号, 订单缓冲_采购数量表id -> 商品ID; 缓冲单号id -> 仓库; 库存 -> 库存量
--   单据订单表: ID, 采购ID -> 订单ID; 单据编号 -> 订单单号; 采购日期 -> 单据日期;
--     仓库 -> 进货仓库; 成本金额 -> 金额; 操作员工 -> 最后操作员;
--     最后更新时间 -> 最后更新日期
--   采购_副单: 购货单据编号 -> 单据编号; 购货日期 -> 采购日期; 购货数量 -> 数量;
--     购货原价 -> 限价价格; 购货金额 -> 合计
--   前台销售_历史订单: Ddid, ID (单据) -> 订单id; 单据编号 -> 单号;
--     Dddate, 销售日期 -> 归档日期; drddjine -> 金额
--   销售明细: 品名 -> 商品名称; 规格 -> 型号; 数量, 销售数量 -> number;
--     销售单据编号 -> 小票单号; 销售原价 -> 单价; 销售金额 -> 合计; 仓库名 -> 仓库名称;
--     订单备注 -> 备注
--   库存调整order: Id, id -> 调整历史单据_id; Date -> 调整日期; BillNo -> 调整单据编号;
--     Comment -> 单据备注; Sum -> 单据金额; ok -> IsChecked
--   库存调整明细: inventory_id -> 调整历史单据_id; bar_code -> 条码; 订单备注 -> 单据备注
--   vip: 编号, VIPID -> carno; 卡号 -> id; 姓名 -> metedate; 电话 -> Accounter;
--     cardno -> 积分
--   公司资料: 单位名称 -> 公司名称; 固定电话 -> 电话; 单位地址 -> 门面地址; 企业LOGO -> LOGO
--
-- Kept as it is: tUser (the only name the code gives the user table).
-- Form1.13's library_* table names were its stock-bill modes (调整/调拨/盘点):
-- its bills are stored in 库存调整order and 库存调整明细.

CREATE TABLE 系统参数 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    警戒值 nvarchar(50) NOT NULL DEFAULT '0',
    备件库存最低点 float NOT NULL DEFAULT 0,
    备件库存最高点 float NOT NULL DEFAULT 0,
    联动删除单号 bit NOT NULL DEFAULT 0,
    密码安全规则 nvarchar(100) NOT NULL DEFAULT '',
    销售小数位数 nvarchar(10) NOT NULL DEFAULT '2',
    允许负库存销货 bit NOT NULL DEFAULT 0,
    VIP升级方式 nvarchar(50) NOT NULL DEFAULT '',
    金额转积分 float NOT NULL DEFAULT 1000,
    积分转金额 float NOT NULL DEFAULT 1000
)
GO

CREATE TABLE 公司资料 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    公司名称 nvarchar(100) NOT NULL DEFAULT '',
    公司简称 nvarchar(50) NOT NULL DEFAULT '',
    电话 nvarchar(50) NOT NULL DEFAULT '',
    传真 nvarchar(50) NOT NULL DEFAULT '',
    联系人 nvarchar(50) NOT NULL DEFAULT '',
    手机 nvarchar(50) NOT NULL DEFAULT '',
    网址 nvarchar(200) NOT NULL DEFAULT '',
    邮箱 nvarchar(100) NOT NULL DEFAULT '',
    公司QQ nvarchar(50) NOT NULL DEFAULT '',
    工厂地址 nvarchar(200) NOT NULL DEFAULT '',
    门面地址 nvarchar(200) NOT NULL DEFAULT '',
    备注 nvarchar(max) NOT NULL DEFAULT '',
    LOGO nvarchar(200) NOT NULL DEFAULT '',
    报头横幅 nvarchar(200) NOT NULL DEFAULT '',
    提示信息 nvarchar(200) NOT NULL DEFAULT '',
    存管单位 nvarchar(100) NOT NULL DEFAULT '',
    开户银行 nvarchar(100) NOT NULL DEFAULT '',
    银行账号 nvarchar(50) NOT NULL DEFAULT '',
    经手人 nvarchar(50) NOT NULL DEFAULT '',
    经办人 nvarchar(50) NOT NULL DEFAULT '',
    审核人 nvarchar(50) NOT NULL DEFAULT '',
    负责人 nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 角色 (
    角色ID int IDENTITY(1,1) PRIMARY KEY,
    角色名称 nvarchar(50) NOT NULL DEFAULT '',
    权限 nvarchar(max) NOT NULL DEFAULT ''
)
GO

CREATE TABLE tUser (
    id int IDENTITY(1,1) PRIMARY KEY,
    用户名 nvarchar(50) NOT NULL,
    密码 nvarchar(50) NOT NULL DEFAULT '',
    full_name nvarchar(50) NOT NULL DEFAULT '',
    角色ID int NOT NULL DEFAULT 0
)
GO

CREATE TABLE 单据订单编码 (
    编码id int IDENTITY(1,1) PRIMARY KEY,
    单据类型 nvarchar(20) NOT NULL,
    编码前缀 nvarchar(10) NOT NULL DEFAULT '',
    编码长度 int NOT NULL DEFAULT 6
)
GO

CREATE TABLE 仓库 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    仓库名称 nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 商品类别表 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    类别名称 nvarchar(50) NOT NULL DEFAULT '',
    father int NOT NULL DEFAULT 0,
    编号 nvarchar(10) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 颜色 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    颜色 nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 单位表 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    单位 nvarchar(20) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 公司_客户供应商表 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    gysmc nvarchar(100) NOT NULL DEFAULT '',
    fl int NOT NULL DEFAULT 1
)
GO

CREATE TABLE 商品表 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    商品编码 nvarchar(50) NOT NULL DEFAULT '',
    商品条码 nvarchar(50) NOT NULL DEFAULT '',
    商品名称 nvarchar(100) NOT NULL DEFAULT '',
    规格型号 nvarchar(100) NOT NULL DEFAULT '',
    类别 int NOT NULL DEFAULT 0,
    单位 int NOT NULL DEFAULT 0,
    颜色 int NOT NULL DEFAULT 0,
    供应商 int NOT NULL DEFAULT 0,
    销售价 decimal(18,2) NOT NULL DEFAULT 0,
    会员价 decimal(18,2) NOT NULL DEFAULT 0,
    预设进货价 decimal(18,2) NOT NULL DEFAULT 0,
    销售折扣 float NOT NULL DEFAULT 1,
    是否特价 bit NOT NULL DEFAULT 0,
    是否上架 bit NOT NULL DEFAULT 1,
    积分 bit NOT NULL DEFAULT 0,
    库存上限 int NOT NULL DEFAULT 2147483647,
    库存下限 int NOT NULL DEFAULT 0,
    库存 decimal(18,2) NOT NULL DEFAULT 0,
    仓库ID int,
    是否有库存管理 bit NOT NULL DEFAULT 1,
    会员名称 nvarchar(50) NOT NULL DEFAULT '',
    优惠折扣 float NOT NULL DEFAULT 0,
    产品图片 nvarchar(200) NOT NULL DEFAULT '',
    拼音助记 nvarchar(50) NOT NULL DEFAULT '',
    制单时间 nvarchar(20) NOT NULL DEFAULT '',
    Num int NOT NULL DEFAULT 0,
    删除 nvarchar(10) NOT NULL DEFAULT N'否',
    备注 nvarchar(max) NOT NULL DEFAULT ''
)
GO

CREATE TABLE cangku (
    id int IDENTITY(1,1) PRIMARY KEY,
    仓库 int NOT NULL DEFAULT 0,
    商品ID int NOT NULL DEFAULT 0,
    库存量 decimal(18,2) NOT NULL DEFAULT 0,
    仓库名称 nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 单据订单表 (
    订单ID int IDENTITY(1,1) PRIMARY KEY,
    订单标识 nvarchar(20) NOT NULL DEFAULT N'采购进货订单',
    订单单号 nvarchar(50) NOT NULL DEFAULT '',
    单据日期 datetime NOT NULL DEFAULT (getdate()),
    进货仓库 nvarchar(50) NOT NULL DEFAULT '',
    供应商 nvarchar(100) NOT NULL DEFAULT '',
    数量 int NOT NULL DEFAULT 0,
    金额 decimal(18,2) NOT NULL DEFAULT 0,
    销售金额 decimal(18,2) NOT NULL DEFAULT 0,
    备注 nvarchar(max) NOT NULL DEFAULT '',
    最后操作员 nvarchar(50) NOT NULL DEFAULT '',
    最后更新日期 datetime NOT NULL DEFAULT (getdate()),
    订单是否审核 bit NOT NULL DEFAULT 0,
    单据状态 int NOT NULL DEFAULT 0
)
GO

CREATE TABLE 采购_副单 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    采购ID int NOT NULL DEFAULT 0,
    单据编号 nvarchar(50) NOT NULL DEFAULT '',
    单据类型 nvarchar(20) NOT NULL DEFAULT N'进货',
    商品id int NOT NULL DEFAULT 0,
    商品编码 nvarchar(50) NOT NULL DEFAULT '',
    商品名称 nvarchar(100) NOT NULL DEFAULT '',
    规格型号 nvarchar(100) NOT NULL DEFAULT '',
    颜色 nvarchar(50) NOT NULL DEFAULT '',
    单位 nvarchar(20) NOT NULL DEFAULT '',
    数量 int NOT NULL DEFAULT 0,
    限价价格 decimal(18,2) NOT NULL DEFAULT 0,
    销售价 decimal(18,2) NOT NULL DEFAULT 0,
    合计 decimal(18,2) NOT NULL DEFAULT 0,
    采购日期 datetime NOT NULL DEFAULT (getdate()),
    仓库名 nvarchar(50) NOT NULL DEFAULT '',
    供应商 nvarchar(100) NOT NULL DEFAULT '',
    操作员工 nvarchar(50) NOT NULL DEFAULT '',
    订单备注 nvarchar(max) NOT NULL DEFAULT '',
    最后更新时间 datetime NOT NULL DEFAULT (getdate())
)
GO

CREATE TABLE 前台销售_历史订单 (
    订单id int IDENTITY(1,1) PRIMARY KEY,
    单号 nvarchar(50) NOT NULL DEFAULT '',
    danjutype nvarchar(20) NOT NULL DEFAULT N'销售',
    归档日期 datetime NOT NULL DEFAULT (getdate()),
    输入时间 datetime NOT NULL DEFAULT (getdate()),
    操作员 nvarchar(50) NOT NULL DEFAULT '',
    VIPID int NOT NULL DEFAULT 0,
    出货仓库 nvarchar(50) NOT NULL DEFAULT '',
    数量 int NOT NULL DEFAULT 0,
    金额 decimal(18,2) NOT NULL DEFAULT 0,
    总帐金额 decimal(18,2) NOT NULL DEFAULT 0,
    ZHSZHANGKUANjinE decimal(18,2) NOT NULL DEFAULT 0,
    付款方式 nvarchar(20) NOT NULL DEFAULT '',
    现金 decimal(18,2) NOT NULL DEFAULT 0,
    银行卡 decimal(18,2) NOT NULL DEFAULT 0,
    积分抵现 decimal(18,2) NOT NULL DEFAULT 0,
    找零 decimal(18,2) NOT NULL DEFAULT 0,
    正常1删除2 int NOT NULL DEFAULT 1,
    已结算1未结算2 int NOT NULL DEFAULT 1,
    备注 nvarchar(max) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 销售明细 (
    id int IDENTITY(1,1) PRIMARY KEY,
    订单id int NOT NULL DEFAULT 0,
    小票单号 nvarchar(50) NOT NULL DEFAULT '',
    商品id int NOT NULL DEFAULT 0,
    条码 nvarchar(50) NOT NULL DEFAULT '',
    商品名称 nvarchar(100) NOT NULL DEFAULT '',
    型号 nvarchar(100) NOT NULL DEFAULT '',
    颜色 nvarchar(50) NOT NULL DEFAULT '',
    单位 nvarchar(20) NOT NULL DEFAULT '',
    number int NOT NULL DEFAULT 0,
    单价 decimal(18,2) NOT NULL DEFAULT 0,
    折扣 float NOT NULL DEFAULT 1,
    成交价 decimal(18,2) NOT NULL DEFAULT 0,
    总金额 decimal(18,2) NOT NULL DEFAULT 0,
    合计 decimal(18,2) NOT NULL DEFAULT 0,
    成本价 decimal(18,2) NOT NULL DEFAULT 0,
    批号 nvarchar(50) NOT NULL DEFAULT '',
    换算 float NOT NULL DEFAULT 1,
    零头 float,
    货架 nvarchar(50) NOT NULL DEFAULT '',
    仓库名称 nvarchar(50) NOT NULL DEFAULT '',
    操作员 nvarchar(50) NOT NULL DEFAULT '',
    会员号 nvarchar(50) NOT NULL DEFAULT '',
    会员姓名 nvarchar(50) NOT NULL DEFAULT '',
    操作时间 datetime NOT NULL DEFAULT (getdate()),
    销售日期 datetime NOT NULL DEFAULT (getdate()),
    备注 nvarchar(max) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 库存调整order (
    调整历史单据_id int IDENTITY(1,1) PRIMARY KEY,
    单据类型 nvarchar(20) NOT NULL DEFAULT N'调整',
    调整单据编号 nvarchar(50) NOT NULL DEFAULT '',
    调整日期 datetime NOT NULL DEFAULT (getdate()),
    仓库_id int NOT NULL DEFAULT 0,
    调入仓库id int,
    调整原因 nvarchar(250) NOT NULL DEFAULT '',
    单据备注 nvarchar(max) NOT NULL DEFAULT '',
    单据数量 int NOT NULL DEFAULT 0,
    单据金额 decimal(18,2) NOT NULL DEFAULT 0,
    IsChecked int NOT NULL DEFAULT 0,
    okTime datetime,
    最后更新时间 datetime NOT NULL DEFAULT (getdate()),
    Operator int,
    CustomerId int,
    Name nvarchar(50),
    Telephone nvarchar(50),
    Address nvarchar(200)
)
GO

CREATE TABLE 库存调整明细 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    调整历史单据_id int NOT NULL DEFAULT 0,
    单据类型 nvarchar(20) NOT NULL DEFAULT N'调整',
    商品id int NOT NULL DEFAULT 0,
    条码 nvarchar(50) NOT NULL DEFAULT '',
    商品名 nvarchar(100) NOT NULL DEFAULT '',
    品名规格 nvarchar(200) NOT NULL DEFAULT '',
    标签 nvarchar(50) NOT NULL DEFAULT '',
    单据原价格 decimal(18,2) NOT NULL DEFAULT 0,
    单据数量 int NOT NULL DEFAULT 0,
    单据金额 decimal(18,2) NOT NULL DEFAULT 0,
    单据备注 nvarchar(max) NOT NULL DEFAULT '',
    调整单据编号 nvarchar(50) NOT NULL DEFAULT '',
    调整日期 datetime NOT NULL DEFAULT (getdate()),
    仓库名 nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE vipgroup (
    vipypeid int IDENTITY(1,1) PRIMARY KEY,
    viptypename nvarchar(50) NOT NULL DEFAULT '',
    会员折扣 float NOT NULL DEFAULT 1
)
GO

CREATE TABLE vip (
    carno int IDENTITY(1,1) PRIMARY KEY,
    id nvarchar(20) NOT NULL DEFAULT '',
    metedate nvarchar(50) NOT NULL DEFAULT '',
    faxnumber nvarchar(50) NOT NULL DEFAULT '',
    Accounter nvarchar(50) NOT NULL DEFAULT '',
    companyPhoneNumber nvarchar(50) NOT NULL DEFAULT '',
    postalcode nvarchar(50) NOT NULL DEFAULT '',
    blog nvarchar(20) NOT NULL DEFAULT '',
    地址 nvarchar(10) NOT NULL DEFAULT '',
    gooddata int NOT NULL DEFAULT 0,
    homepage datetime NOT NULL DEFAULT (getdate()),
    HuiyuanBH datetime NOT NULL DEFAULT (getdate()),
    积分 decimal(18,2) NOT NULL DEFAULT 0,
    SinaBlog decimal(18,2) NOT NULL DEFAULT 0,
    会员折扣 float NOT NULL DEFAULT 1,
    menberlevel nvarchar(max) NOT NULL DEFAULT '',
    TBao bit NOT NULL DEFAULT 1,
    状态 nvarchar(10) NOT NULL DEFAULT N'启用',
    我们的网店 nvarchar(50) NOT NULL DEFAULT ''
)
GO

CREATE TABLE 积分调整 (
    ID int IDENTITY(1,1) PRIMARY KEY,
    VIP编号 int NOT NULL DEFAULT 0,
    调整积分 decimal(18,2) NOT NULL DEFAULT 0,
    操作时间 datetime NOT NULL DEFAULT (getdate()),
    单据编号 nvarchar(50) NOT NULL DEFAULT '',
    订单id int NOT NULL DEFAULT 0,
    备注 nvarchar(200) NOT NULL DEFAULT ''
)
GO

INSERT INTO 系统参数 (警戒值, 备件库存最低点, 备件库存最高点, 联动删除单号, 密码安全规则) VALUES ('0', 0, 0, 0, '')
GO

INSERT INTO 公司资料 (公司名称) VALUES ('')
GO

INSERT INTO 仓库 (仓库名称) VALUES (N'主仓库')
GO

INSERT INTO 商品类别表 (类别名称) VALUES (N'默认类别')
GO

INSERT INTO 角色 (角色名称, 权限) VALUES (N'系统管理员', N'前台销售,商品中心,采购进货,采购进库,日销售明细,销售明细统计,统计分析,销售统计分析,进货统计分析,调整库存,库存调拨,盘点,库存盘点,公司资料,供应商管理,商品类别管理,商品颜色管理,商品单位管理,VIP会员分组,多仓库管理,VIP会员管理,员工中心,程序设置,122')
GO

INSERT INTO tUser (用户名, 密码, full_name, 角色ID) VALUES ('admin', 'admin888', N'管理员', 1)
GO

INSERT INTO 单据订单编码 (单据类型, 编码前缀, 编码长度) VALUES (N'采购进货', 'CG', 6)
GO

INSERT INTO 单据订单编码 (单据类型, 编码前缀, 编码长度) VALUES (N'前台销售', 'XS', 6)
GO

INSERT INTO 单据订单编码 (单据类型, 编码前缀, 编码长度) VALUES (N'库存调整', 'TZ', 6)
GO

INSERT INTO 单据订单编码 (单据类型, 编码前缀, 编码长度) VALUES (N'库存调拨', 'DB', 6)
GO

INSERT INTO 单据订单编码 (单据类型, 编码前缀, 编码长度) VALUES (N'库存盘点', 'PD', 6)
GO

INSERT INTO 单据订单编码 (单据类型, 编码前缀, 编码长度) VALUES (N'VIP会员', 'VIP', 8)
GO
