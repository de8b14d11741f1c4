/*
 * These tests drive the mortgage calculator's main form through its named controls, as a user
 * would. xUnit builds a new test class for each test, so every test gets its own window, which is
 * shown before the test runs and disposed after it. The helpers find controls by name anywhere in
 * the form, type into them, pick combo entries and press buttons. Tests that expect a message wrap
 * the press in MessageBoxes.Answer, which reads the box and dismisses it while the click is still
 * running.
 */
using System;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using TD.SandDock;
using Xunit;

namespace House.Tests
{
    /// <summary>
    /// House.exe (002_part) as its user works it: open the window, go to a tab, type and pick the
    /// inputs, press 计算 or 取消 and read the result boxes and any message shown.
    /// </summary>
    public class HouseTests : IDisposable
    {
        readonly 购房按揭计算.frmMain window = new 购房按揭计算.frmMain();

        public HouseTests() { window.Show(); }

        public void Dispose() { window.Dispose(); }

        /// <summary>
        /// Find searches every nested container, including tabs and dock controls. Single throws if
        /// the name is missing or used twice, so a renamed control fails at lookup rather than at
        /// the assertion.
        /// </summary>
        T Find<T>(string name) where T : Control => (T)window.Controls.Find(name, true).Single();

        void Type(string box, string text) => Find<Control>(box).Text = text;

        string Shown(string box) => Find<Control>(box).Text;

        /// <summary>
        /// The item text must match a list entry exactly, because the entry is selected by its
        /// index.
        /// </summary>
        void Pick(string combo, string item) => Find<ComboBoxEdit>(combo).SelectedIndex = Find<ComboBoxEdit>(combo).Items.IndexOf(item);

        void Press(string button) => Find<Button>(button).PerformClick();

        /// <summary>
        /// Expected values use the same "0.00" pattern and current culture as the form's boxes, so
        /// the decimal separator matches on any machine; for example, 2317.59 becomes "2317.59".
        /// </summary>
        static string Money(double value) => value.ToString("0.00", CultureInfo.CurrentCulture);

        // Tab 1, 按揭贷款

        void Mortgage(string price, string area, string share, string term)
        {
            Type("txtPrice", price);
            Type("txtArea", area);
            Pick("cmbPercent", share);
            Pick("cmbYear", term);
        }

        [Fact]
        public void Mortgage_FillsTotalLoanDownPaymentInstalmentRepaidAndInterest()
        {
            Mortgage("5000", "100", "7成", "20年(240期)");
            Press("btnCount1");
            Assert.Equal(Money(500000), Shown("txtHouseTotal"));
            Assert.Equal(Money(350000), Shown("txtLoanTotal"));
            Assert.Equal(Money(150000), Shown("txtFirstPay"));
            Assert.Equal(Money(2317.59), Shown("txtMonthPay"));      // 5.04 % a year over 240 months
            // The total is 240 times the unrounded instalment of about 2317.586. That gives
            // 556220.64, not 2317.59 × 240 = 556221.60.
            Assert.Equal(Money(556220.64), Shown("txtTotalPay"));
            // Interest is the total repaid minus the loan: 556220.64 − 350000 = 206220.64.
            Assert.Equal(Money(206220.64), Shown("txtAccrual"));
        }

        // Terms under 6 years borrow at 4.77 % a year, from 6 years on at 5.04 %.
        [Theory]
        [InlineData("5年(60期)", 60, 0.0477)]
        [InlineData("6年(72期)", 72, 0.0504)]
        public void Mortgage_RateSwitchesAtSixYears(string term, int months, double yearRate)
        {
            // 1000 × 125 = 125000, and a loan share of 8成 is 80 %, which gives 100000.
            Mortgage("1000", "125", "8成", term);      // a loan of 100000
            Press("btnCount1");
            double r = yearRate / 12;
            // This is the annuity payment P·r / (1 − (1 + r)^−n). For the 5-year case, r = 0.0477
            // / 12 = 0.003975 and n = 60.
            Assert.Equal(Money(r / (1 - 1 / Math.Pow(1 + r, months)) * 100000), Shown("txtMonthPay"));
        }

        [Fact]
        public void Mortgage_TakesAFractionalArea()
        {
            // 4000 × 87.5 = 350000, and a 5成 loan share is half of that, 175000.
            Mortgage("4000", "87.5", "5成", "10年(120期)");
            // With wanted: false, Answer returns null when no box opens, so this asserts that a
            // fractional area raises no message.
            Assert.Null(MessageBoxes.Answer(() => Press("btnCount1"), wanted: false));
            Assert.Equal(Money(350000), Shown("txtHouseTotal"));
            Assert.Equal(Money(175000), Shown("txtLoanTotal"));
        }

        // An emptied field shows its "{null}" placeholder and counts as empty.
        [Theory]
        [InlineData("", "100", "请输入住房单价！！")]
        [InlineData("5000", "", "请输入住房面积！！")]
        public void Mortgage_WithoutPriceOrArea_AsksForIt(string price, string area, string message)
        {
            Mortgage(price, area, "8成", "10年(120期)");
            Assert.Equal(message, MessageBoxes.Answer(() => Press("btnCount1")));
            // The house total stays at 0.00, which shows that the calculation stopped after the
            // message.
            Assert.Equal(Money(0), Shown("txtHouseTotal"));
        }

        [Fact]
        public void Mortgage_CancelResetsInputsAndResults()
        {
            Mortgage("5000", "100", "7成", "20年(240期)");
            Press("btnCount1");
            // Cancel runs after a calculation, so the test checks that results which were filled
            // in are also reset.
            Press("btnCancle1");
            foreach (var box in new[] { "txtPrice", "txtArea", "txtHouseTotal", "txtLoanTotal", "txtFirstPay", "txtMonthPay", "txtTotalPay", "txtAccrual" })
                Assert.Equal(Money(0), Shown(box));
            Assert.Equal("8成", Shown("cmbPercent"));
            Assert.Equal("10年(120期)", Shown("cmbYear"));
        }

        // Tab 2, 买房计划

        void Plan(string inYears, string price, string downShare, string yearlyRise, string loanRate, string term)
        {
            // Selecting the second dock control brings the planning tab forward before its fields
            // are typed into.
            Find<DocumentContainer>("DocumentContainer1").SelectedTab = Find<DockControl>("DockControl2");
            Type("txtPlanYear", inYears);
            Type("txtNowPrice", price);
            Type("txtPlanFirstPay", downShare);
            Type("txtRisePercent", yearlyRise);
            Type("txtRate", loanRate);
            Type("txtYear", term);
        }

        [Fact]
        public void Plan_WritesMonthlySavingDownPaymentAndInstalment()
        {
            Plan("5", "500000", "30", "3", "5.04", "20");
            // The percentage box reformats "30" to "30.00 %" as soon as it is typed, before any
            // button is pressed.
            Assert.Equal("30.00 %", Shown("txtPlanFirstPay"));
            // The monthly saving is 30 % × 500000 = 150000 for the down payment, divided by 60
            // months, which gives 2500.
            Press("btnCount2");
            // 150000 saved over 60 months; the 350000 loaned grows by 3 % a year for 4 years and is
            // repaid at 5.04 % over 240 months.
            Assert.Equal(
                $"    为了达到自己的目标，从现在起您每月应存下{2500m}元。\r\n\r\n" +
                $"    5年后您的资金额就能达到贷款买房子需要支付的首期额{150000.00m}元啦！ \r\n\r\n" +
                $"    若申请贷款购买目前的房子，您每月的贷款还款额应为{2608.46m}元。 \r\n\r\n" +
                "    为了您理想中的家园，加油哦^_^",
                Shown("txtResult"));
        }

        // The fields are checked in screen order; a percentage counts as empty while it shows "0.00 %"
        // or, emptied, its "{null}" placeholder.
        [Theory]
        [InlineData("txtPlanYear", "0", "请输入您打算几年后买一套住房！！")]
        [InlineData("txtNowPrice", "0", "请输入目前房子的价格！！")]
        [InlineData("txtPlanFirstPay", "0", "请输入首付比率！！")]
        [InlineData("txtRisePercent", "0", "请输入预期房子每年上涨比率！！")]
        [InlineData("txtRate", "0", "请输入预期贷款年利率！！")]
        [InlineData("txtRate", "", "请输入预期贷款年利率！！")]
        [InlineData("txtYear", "0", "请输入贷款期限！！！")]
        public void Plan_WithAZeroField_AsksForIt(string field, string typed, string message)
        {
            // Every field starts valid, and only the named field is then zeroed. The fields before
            // it therefore pass, and its own message is the first one shown.
            Plan("5", "500000", "30", "5", "5.04", "20");
            Type(field, typed);
            Assert.Equal(message, MessageBoxes.Answer(() => Press("btnCount2")));
            Assert.Equal("", Shown("txtResult"));
        }

        [Fact]
        public void Plan_CancelClearsInputsAndResult()
        {
            Plan("5", "500000", "30", "5", "5.04", "20");
            Press("btnCount2");
            Press("btnCancle2");
            // Select(Shown) reads the boxes in the listed order, so each expected value pairs with
            // the box in the same position.
            Assert.Equal(new[] { "0", Money(0), "0.00 %", "0.00 %", "0.00 %", "0", "" },
                new[] { "txtPlanYear", "txtNowPrice", "txtPlanFirstPay", "txtRisePercent", "txtRate", "txtYear", "txtResult" }.Select(Shown));
        }
    }
}
