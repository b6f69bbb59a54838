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
-- One name per table and per column. Columns whose names do not say what they hold:
--   商品表: 类别, 单位, 颜色, 供应商 -> ids in 商品类别表, 单位表, 颜色, 公司_客户供应商表;
--     积分 -> the product earns VIP points; 预设进货价 -> default purchase price
--   商品类别表: father -> parent category's ID
--   公司_客户供应商表: gysmc -> supplier's name
--   cangku: stock per warehouse; 仓库 -> warehouse ID, 库存量 -> quantity in stock
--   采购_副单: 限价价格 -> purchase price
--   销售明细: number -> quantity; 型号 -> specification; 单价 -> original price
--   库存调整order: IsChecked -> the bill is audited
--   vip: carno -> member number; id -> card number; metedate -> name; Accounter -> phone
--   tUser: the users; 角色ID -> their role in 角色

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
