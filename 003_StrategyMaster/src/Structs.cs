/*
 * Declares fixed-layout value types that mirror binary messages passed between nodes, the master
 * and clients, plus two small code enums. Every struct is Sequential with Pack = 1 and a Unicode
 * charset. Fields therefore sit in declaration order with no padding, so reordering, retyping or
 * resizing a field changes the wire layout both sides must share. Characters take two bytes, and a
 * ByValTStr field keeps at most SizeConst − 1 characters plus a terminator. Booleans marked I1
 * occupy one byte. For example, SURSTRUCT marshals to 543 bytes: nine strings (3×22 + 202 + 102 +
 * 4×42 = 538), one int and one bool.
 */
using System;
using System.Runtime.InteropServices;

namespace StrategyMaster{
    #region 策略统计
    /// <summary>策略统计(UDP:子节点->策略大师->子节点)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SRTSTRUCT
    {
        /// <summary>连续亏损次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int ConsecLosers;
        /// <summary>连续获利次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int ConsecWinners;
        /// <summary>当日总净收益</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double DayNetProfit;
        /// <summary>当天入场指令日期</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string EntryDate;
        /// <summary>当天入场指令价格</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double EntryPrice;
        /// <summary>当天入场指令时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string EntryTime;
        /// <summary>当前持仓方向 1 多头　-1　空头　0 是不持有仓位</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int MarketPosition;
        /// <summary>净收益</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double NetProfit;
        /// <summary>未平仓浮动收益</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double OpenProfit;
        /// <summary>当前未平仓亏损</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double PositionLoss;
        /// <summary>当前未平仓盈利</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double PositionProfit;
        /// <summary>策略主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyId;
        /// <summary>周期类型(UDP:子节点管理员统计策略收益状态)</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyPeriod;
        /// <summary>总交易次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int TotalTrades;
    }
    #endregion

    #region 策略信号源
    /// <summary>策略信号源(UDP:子节点->策略大师)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SSIGNAL
    {
        #region 信号盈亏
        /// <summary>开仓均价</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double entryPrice;
        /// <summary>信号源激活状态</summary>
        /// <remarks>
        ///     0：无任何信号状态
        ///     1：初始化信号状态
        ///     2：开仓入场信号状态
        ///     3：加仓入场信号状态
        ///     4：加仓出场信号状态
        ///     5：止损出场信号状态
        ///     6：止盈出场信号状态
        ///     7：离场出场信号状态
        ///     8：持仓保持信号状态
        ///     9：空仓保持信号状态
        ///</remarks>
        [MarshalAs(UnmanagedType.I4)]
        public int flag;
        /// <summary>最大浮动资金回撤</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double maxIDDrawDown;
        /// <summary>当前未平仓亏损</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double maxPositionLoss;
        /// <summary>当前未平仓盈利</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double maxPositionProfit;
        /// <summary>净收益</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double netProfit;
        /// <summary>当前未平仓盈亏</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double positionProfit;
        #endregion

        #region 信号源属性
        /// <summary>策略编号</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string signalCode;
        /// <summary>K线日期</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string signalDate;
        /// <summary>数据库主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int signalId;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string signalName;
        /// <summary>信号处理时间</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int signalNum;
        /// <summary>策略周期类型(默认为１分钟线)</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int signalPeriod;
        /// <summary>持仓数量</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int signalPosition;
        /// <summary>K线时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string signalTime;
        #endregion
    }
    /// <summary>策略信号源结构(UDP:子节点->策略大师)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SSIGNALSTRUCT
    {
        /// <summary>信号处理时间</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 46)]
        public char[] StrategyBarData;
        /// <summary>策略编号</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 11)]
        public char[] StrategyCode;
        /// <summary>K线日期</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 11)]
        public char[] StrategyDate;
        /// <summary>数据库主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyId;
        /// <summary>最大回撤编号</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float StrategyMdd;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 11)]
        public char[] StrategyName;
        /// <summary>净利润</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float StrategyNetProfit;
        /// <summary>信号处理时间</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyNum;
        /// <summary>策略周期类型(默认为１分钟线)</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyPeriod;
        /// <summary>持仓数量</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyPosition;
        /// <summary>订单价格</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float StrategyPrice;
        /// <summary>持仓收益</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float StrategyProfit;
        /// <summary>K线时间</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 11)]
        public char[] StrategyTime;
        /// <summary>订单信息</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 71)]
        public char[] StrategyValue;


    }
    #endregion

    #region 交易股票
    /// <summary>交易股票(UDP:子节点->策略大师)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SSTOCKS
    {
        /// <summary>信号处理时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 46)]
        public string stockBarData;
        /// <summary>策略编号</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string stockCode;
        /// <summary>K线日期</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string stockDate;
        /// <summary>数据库主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int stockId;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string stockName;
        /// <summary>净利润</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float stockNetProfit;
        /// <summary>信号处理时间</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int stockNum;
        /// <summary>策略周期类型(默认为１分钟线)</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int stockPeriod;
        /// <summary>持仓数量</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int stockPosition;
        /// <summary>订单价格</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float stockPrice;
        /// <summary>持仓收益</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float stockProfit;
        /// <summary>K线时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string stockTime;
        /// <summary>订单信息</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 71)]
        public string stockValue;
    }
    #endregion

    #region 策略历史订单
    /// <summary>策略历史订单(UDP:子节点->策略大师->客户端)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SSTRATEGY
    {
        /// <summary>信号处理时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 46)]
        public string strategyBarData;
        /// <summary>策略编号</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string strategyCode;
        /// <summary>K线日期</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string strategyDate;
        /// <summary>数据库主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int strategyId;
        /// <summary>最大回撤编号</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float strategyMdd;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string strategyName;
        /// <summary>净利润</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float strategyNetProfit;
        /// <summary>信号处理时间</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int strategyNum;
        /// <summary>策略周期类型(默认为１分钟线)</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int strategyPeriod;
        /// <summary>持仓数量</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int strategyPosition;
        /// <summary>订单价格</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float strategyPrice;
        /// <summary>持仓收益</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float strategyProfit;
        /// <summary>K线时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string strategyTime;
        /// <summary>订单信息</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 71)]
        public string strategyValue;
    }
    #endregion
 
    #region 交易记录
    /// <summary>交易记录()</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SSTRATEGYHISTORY
    {
        /// <summary>入场指令时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string EntryDate;
        /// <summary>入场指令价格</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double EntryPrice;
        /// <summary>当天入场指令时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string EntryTime;
        /// <summary>出场指令时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string ExitDate;
        /// <summary>出场指令价格</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double ExitPrice;
        /// <summary>出场指令时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string ExitTime;
        /// <summary>最大亏损金额</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double LargestLosTrade;
        /// <summary>最大获利金额</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double LargestWinTrade;
        /// <summary>当前持仓方向 1 多头　-1　空头　0 是不持有仓位</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int MarketPosition;
        /// <summary>最大市价回撤值</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double MaxIDDrawDown;
        /// <summary>净收益</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double NetProfit;
        /// <summary>当前未平仓盈亏</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double PositionProfit;
        /// <summary>策略主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyId;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string StrategyName;
        /// <summary>市场名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SymboCode;
        /// <summary>策略交易次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int TradeNum;
        /// <summary>策略周期类型(默认为１分钟线)</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int TradePeriod;
    }
    #endregion

    #region 交易排排名
    /// <summary>交易记录()</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SSTRATEGYRANK
    {
        /// <summary>总亏损</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int GrossLoss;
        /// <summary>总盈利</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int GrossProfit;
        /// <summary>最大连续亏损次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int MaxConsecLosers;
        /// <summary>最大连续获利次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int MaxConsecWinners;
        /// <summary>最大市价回撤值</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double MaxIDDrawDown;
        /// <summary>最大亏损值</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double MaxPositionLoss;
        /// <summary>最大盈利值</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double MaxPositionProfit;
        /// <summary>净收益</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double NetProfit;
        /// <summary>亏损次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int NumLosTrades;
        /// <summary>获利次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int NumWinTrades;
        /// <summary>盈利百分比</summary>
        [MarshalAs(UnmanagedType.R8)]
        public double PercentProfit;
        /// <summary>策略主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyId;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string StrategyName;
        /// <summary>市场名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SymboCode;
        /// <summary>总交易数量</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int TotalTrades;
    }
    #endregion

    #region 策略信息(UDP:子节点->策略大师->客户端)
    /// <summary>策略信息(UDP:子节点->策略大师->客户端)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SSTRATEGYTABLE
    {
        /// <summary>是否日内平盘</summary>
        [MarshalAs(UnmanagedType.I1)]
        public bool IsDayTrade;
        /// <summary>策略成本</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyCost;
        /// <summary>建议资金</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyFollow;
        /// <summary>策略主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyId;
        /// <summary>策略简述</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 101)]
        public string StrategyInfo;
        /// <summary>保证金</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyMargin;
        /// <summary>建议最大资金</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyMax;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string StrategyName;
        /// <summary>K线周期</summary>
        [MarshalAs(UnmanagedType.R4)]
        public float StrategyPeriod;
        /// <summary>策略状态：１开启Active２测试本地策略Test３测试在线策略InBeta４下线策略OffLine５上线策略OnLine６最新策略New７所有策略Long</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyStatus;
        /// <summary>策略类型: ０未知Unknown１日内DayTrade２趋势Trend３超买超卖BetweenOperator４突破Breakout５随机Random</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string StrategyType;
        /// <summary>市场名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SymbolCode;
    }
    #endregion

    #region 策略信息(UDP:客户端->策略大师->子节点)
    /// <summary>策略信息(UDP:客户端->策略大师->子节点)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SSTSTRUCT
    {
        /// <summary>手续费</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int Commission;
        /// <summary>是否日内平盘</summary>
        [MarshalAs(UnmanagedType.I1)]
        public bool IsDayTrade;
        /// <summary>下线时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string OffLineDate;
        /// <summary>上线时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string OnLineDate;
        /// <summary>开测时间</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string OpenBetaDate;
        /// <summary>滑术</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int Slippage;
        /// <summary>策略成本</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyCost;
        /// <summary>建议资金</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyFollow;
        /// <summary>策略主键</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyId;
        /// <summary>策略简述</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 301)]
        public string StrategyInfo;
        /// <summary>保证金</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyMargin;
        /// <summary>建议最大资金</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyMax;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string StrategyName;
        /// <summary>周期</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyPeriod;
        /// <summary>策略状态：１开启Active２测试本地策略Test３测试在线策略InBeta４下线策略OffLine５上线策略OnLine６最新策略New７所有策略Long</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyStatus;
        /// <summary>策略类型: ０未知Unknown１日内DayTrade２趋势Trend３超买超卖BetweenOperator４突破Breakout５随机Random</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string StrategyType;
        /// <summary>市场名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SymbolCode;
    }
    #endregion

    #region 上传策略信息(UDP:子节点->策略大师->客户端)
    /// <summary>策略信息(UDP:客户端->策略大师->子节点)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SUPLOADSTRUCT
    {
        /// <summary>账户帐号</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 51)]
        public char[] AccountId;
        /// <summary>图表类型</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int ChartType;
        /// <summary>手续费</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int Commission;
        /// <summary>是否日内平盘</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int IsDayTrade;
        /// <summary>持仓限额</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int PositionLimits;
        /// <summary>滑术</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int Slippage;
        /// <summary>策略简述</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 101)]
        public char[] StrategyInfo;
        /// <summary>保证金</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyMargin;
        /// <summary>策略名称</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 11)]
        public char[] StrategyName;
        /// <summary>周期</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int StrategyPeriod;
        /// <summary>策略类型</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 11)]
        public char[] StrategyType;
        /// <summary>市场名称</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 11)]
        public char[] SymbolName;
    }
    #endregion

    #region 客户端营账号结构
    /// <summary>
    /// The members have explicit int values 32 through 36. Casting a received integer to this type
    /// is not checked, so a number outside that range still yields an unnamed UPDATETYPE value
    /// rather than an error. Any switch over it therefore needs a default branch.
    /// </summary>
    public enum UPDATETYPE
    {
        RE = 32,    // Profit Package Register
        GO = 33,    // Ordinary Vip User Login
        NO = 34,    // Ordinary Ftp User Login
        ED = 35,    // Block Ext Regiser
        /// <summary>
        /// ER is the highest value, 36. A member added after it without an explicit value would
        /// take 37.
        /// </summary>
        ER = 36,    // Block Ext Login
    }
    #endregion

    #region 客户端营账号结构
    /// <summary>客户端营账号结构</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct SURSTRUCT
    {
        /// <summary>账户帐号</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string AccountId;
        /// <summary>失败次数</summary>
        [MarshalAs(UnmanagedType.I4)]
        public int ErrorCount;
        /// <summary>是否启用</summary>
        [MarshalAs(UnmanagedType.I1)]
        public bool IsEnabled;
        /// <summary>密码</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string Password;
        /// <summary>申请日期</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string RegisterDate;
        /// <summary>登录地址</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 101)]
        public string UserAddress;
        /// <summary>邮件地址</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 51)]
        public string UserMail;
        /// <summary>手机短信</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 21)]
        public string UserMessage;
        /// <summary>用户名称</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 21)]
        public string UserName;
        /// <summary>申请号码</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 21)]
        public string UserNum;
        /// <summary>用户手机</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 21)]
        public string UserPhone;
    }
    #endregion

    #region 验证数据结构(TCP:服务端->客户端)
    /// <summary>验证数据结构(TCP:服务端->客户端)</summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, Pack = 1, CharSet = CharSet.Unicode)]
    public struct VerifyStruct
    {
        ///<summary>用户帐号</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 51)]
        public char[] accountId;
        ///<summary>有效日期</summary>
        [MarshalAs(UnmanagedType.U4)]
        public uint activeDate;
        ///<summary>登录地址</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 18)]
        public char[] clientAddress;
        ///<summary>错误码（-1 测试挤掉　-100 正式登录挤掉　4监听模式　5非监听模式的聊天服务　6星空序列号　7星空接口）</summary>
        [MarshalAs(UnmanagedType.U2)]
        public ushort errorCode;
        ///<summary>用户令牌</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public byte[] hashCode;
        ///<summary>限定日期</summary>
        [MarshalAs(UnmanagedType.U4)]
        public uint limitDate;
        ///<summary>登录数量</summary>
        [MarshalAs(UnmanagedType.U2)]
        public ushort loginQuantity;
        ///<summary>最大数量</summary>
        [MarshalAs(UnmanagedType.U2)]
        public ushort maxQuantity;
        ///<summary>用户口令</summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 51)]
        public char[] password;
        ///<summary>用户编号</summary>
        [MarshalAs(UnmanagedType.U4)]
        public uint userId;
        ///<summary>用户标识</summary>
        [MarshalAs(UnmanagedType.U4)]
        public uint userVersion;
        ///<summary>验证ID: 1MD5 2 CRC32 3 CRC64 11 MD5连接 12 CRC32 连接 13 CRC64连接</summary>
        [MarshalAs(UnmanagedType.U2)]
        public ushort verifyId;
    }
    #endregion

    #region 管道列表数据更新
    //管道列表数据更新
    enum emDataRWStatus : byte
    {
        /// <summary>
        /// This enum is internal because no access modifier is given, and it is backed by a byte,
        /// so a status fits in one byte of a buffer. eNonStatus is 0, which is also the default of
        /// an uninitialized field, so a zero-filled status reads as "no status".
        /// </summary>
        eNonStatus = 0x00,                 //无状态
        eUpdateStatus = 0x01,             //请求为非阻塞　写状态
        eReadEndStatus = 0x02,        //请求为阻塞　为读状态
        /// <summary>
        /// This is the highest defined value, 0x03. A byte from 0x04 to 0xFF cast to this type
        /// produces an undefined member without any error, so code that reads the status from raw
        /// data should check the range first.
        /// </summary>
        eGetAllDataStatus = 0x03,      //无请求处理　读取全部状态
    };
    #endregion
}
