/*
 * Mortgage calculator window with two tabbed pages. On the loan page, a unit price, an area, a
 * loan share and a term produce the house total, loan, down payment, monthly annuity instalment,
 * total repaid and interest in read-only fields. On the plan page, years until purchase, today's
 * price, a down-payment share, an expected yearly price rise, an annual rate and a loan term
 * produce a text message with a monthly saving target, the down payment and a projected
 * instalment. Each Calculate handler validates its inputs, parses the controls' displayed text and
 * writes results back. The button property setters attach every click handler when
 * InitializeComponent assigns the buttons, and each Cancel handler resets its own page.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using TD.SandDock;

namespace 购房按揭计算
{
	public class frmMain : System.Windows.Forms.Form
	{

		#region  Windows 窗体设计器生成的代码

		/// <summary>
		/// Only builds the control tree, so every numeric field starts at 0 and the two combos
		/// start at their EditValue defaults, "8成" and "10年(120期)".
		/// </summary>
		public frmMain()
		{
			//该调用是 Windows 窗体设计器所必需的。
			InitializeComponent();

			//(添加所有的初始化到 InitializeComponent 之后)
		}

		//窗体重写 Dispose 以清理组件列表。
		protected override void Dispose(bool disposing)
		{
			// components is released only on an explicit Dispose call, where disposing is true; on
			// the finalizer path only the base class cleanup runs.
			if (disposing)
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}

		//Windows 窗体设计器所必需的
		private System.ComponentModel.IContainer components;
		/// <summary>
		/// Holds both pages as tabs of one document layout, with DockControl1 active first; neither
		/// page can be closed.
		/// </summary>
		internal virtual TD.SandDock.DocumentContainer DocumentContainer1
		{
			get
			{
				return _DocumentContainer1;
			}
			set
			{
				_DocumentContainer1 = value;
			}
		}
		/// <summary>
		/// Loan page: inputs sit in GroupBox2, results in GroupBox3 and a picture in GroupBox1,
		/// with the Calculate and Cancel buttons below them.
		/// </summary>
		internal virtual TD.SandDock.DockControl DockControl1
		{
			get
			{
				return _DockControl1;
			}
			set
			{
				_DockControl1 = value;
			}
		}
		internal virtual GroupBox GroupBox1
		{
			get
			{
				return _GroupBox1;
			}
			set
			{
				_GroupBox1 = value;
			}
		}
		internal virtual GroupBox GroupBox2
		{
			get
			{
				return _GroupBox2;
			}
			set
			{
				_GroupBox2 = value;
			}
		}
		internal virtual PictureBox PictureBox1
		{
			get
			{
				return _PictureBox1;
			}
			set
			{
				_PictureBox1 = value;
			}
		}
		internal virtual Label Label1
		{
			get
			{
				return _Label1;
			}
			set
			{
				_Label1 = value;
			}
		}
		internal virtual Label Label2
		{
			get
			{
				return _Label2;
			}
			set
			{
				_Label2 = value;
			}
		}
		internal virtual Label Label3
		{
			get
			{
				return _Label3;
			}
			set
			{
				_Label3 = value;
			}
		}
		internal virtual Label Label4
		{
			get
			{
				return _Label4;
			}
			set
			{
				_Label4 = value;
			}
		}
		internal virtual GroupBox GroupBox3
		{
			get
			{
				return _GroupBox3;
			}
			set
			{
				_GroupBox3 = value;
			}
		}
		internal virtual Label Label5
		{
			get
			{
				return _Label5;
			}
			set
			{
				_Label5 = value;
			}
		}
		internal virtual Label Label6
		{
			get
			{
				return _Label6;
			}
			set
			{
				_Label6 = value;
			}
		}
		internal virtual Label Label7
		{
			get
			{
				return _Label7;
			}
			set
			{
				_Label7 = value;
			}
		}
		internal virtual Label Label8
		{
			get
			{
				return _Label8;
			}
			set
			{
				_Label8 = value;
			}
		}
		internal virtual Label Label9
		{
			get
			{
				return _Label9;
			}
			set
			{
				_Label9 = value;
			}
		}
		internal virtual Label Label10
		{
			get
			{
				return _Label10;
			}
			set
			{
				_Label10 = value;
			}
		}
		/// <summary>
		/// Plan page: inputs sit in GroupBox4 and the single text result in GroupBox5.
		/// </summary>
		internal virtual DockControl DockControl2
		{
			get
			{
				return _DockControl2;
			}
			set
			{
				_DockControl2 = value;
			}
		}
		internal virtual Label Label11
		{
			get
			{
				return _Label11;
			}
			set
			{
				_Label11 = value;
			}
		}
		internal virtual Label Label12
		{
			get
			{
				return _Label12;
			}
			set
			{
				_Label12 = value;
			}
		}
		internal virtual Label Label13
		{
			get
			{
				return _Label13;
			}
			set
			{
				_Label13 = value;
			}
		}
		internal virtual Label Label14
		{
			get
			{
				return _Label14;
			}
			set
			{
				_Label14 = value;
			}
		}
		internal virtual Label Label15
		{
			get
			{
				return _Label15;
			}
			set
			{
				_Label15 = value;
			}
		}
		internal virtual Label Label16
		{
			get
			{
				return _Label16;
			}
			set
			{
				_Label16 = value;
			}
		}
		internal virtual GroupBox GroupBox4
		{
			get
			{
				return _GroupBox4;
			}
			set
			{
				_GroupBox4 = value;
			}
		}
		internal virtual GroupBox GroupBox5
		{
			get
			{
				return _GroupBox5;
			}
			set
			{
				_GroupBox5 = value;
			}
		}
		/// <summary>
		/// Unit price input, limited by the control to 0 to 1000000; btnCount1_Click reads it
		/// through Text, not Value.
		/// </summary>
		internal virtual Compona.Windows.Forms.CurrencyEditControl txtPrice
		{
			get
			{
				return _txtPrice;
			}
			set
			{
				_txtPrice = value;
			}
		}
		/// <summary>
		/// Area input, limited to 0 to 10000 and shown with no postfix.
		/// </summary>
		internal virtual Compona.Windows.Forms.DecimalEditControl txtArea
		{
			get
			{
				return _txtArea;
			}
			set
			{
				_txtArea = value;
			}
		}
		/// <summary>
		/// The click handler is wired here rather than in InitializeComponent. The old button's
		/// handler is removed before the new button's handler is added, so reassigning the property
		/// never leaves two buttons calling btnCount1_Click.
		/// </summary>
		internal virtual Button btnCount1
		{
			get
			{
				return _btnCount1;
			}
			set
			{
				if (_btnCount1 != null)
				{
					_btnCount1.Click -= new System.EventHandler(this.btnCount1_Click);
				}
				_btnCount1 = value;
				if (_btnCount1 != null)
				{
					_btnCount1.Click += new System.EventHandler(this.btnCount1_Click);
				}
			}
		}
		/// <summary>
		/// One of six read-only result fields written only by btnCount1_Click and zeroed by
		/// btnCancle1_Click. The two totals accept up to 999999999999, and the down payment,
		/// monthly, total-repaid and interest fields accept up to 9999999.
		/// </summary>
		internal virtual Compona.Windows.Forms.CurrencyEditControl txtHouseTotal
		{
			get
			{
				return _txtHouseTotal;
			}
			set
			{
				_txtHouseTotal = value;
			}
		}
		internal virtual Compona.Windows.Forms.CurrencyEditControl txtLoanTotal
		{
			get
			{
				return _txtLoanTotal;
			}
			set
			{
				_txtLoanTotal = value;
			}
		}
		internal virtual Compona.Windows.Forms.CurrencyEditControl txtFirstPay
		{
			get
			{
				return _txtFirstPay;
			}
			set
			{
				_txtFirstPay = value;
			}
		}
		internal virtual Compona.Windows.Forms.CurrencyEditControl txtMonthPay
		{
			get
			{
				return _txtMonthPay;
			}
			set
			{
				_txtMonthPay = value;
			}
		}
		internal virtual Compona.Windows.Forms.CurrencyEditControl txtAccrual
		{
			get
			{
				return _txtAccrual;
			}
			set
			{
				_txtAccrual = value;
			}
		}
		/// <summary>
		/// Wired the same way as btnCount1, so btnCancle1_Click runs for whichever button is
		/// currently assigned.
		/// </summary>
		internal virtual Button btnCancle1
		{
			get
			{
				return _btnCancle1;
			}
			set
			{
				if (_btnCancle1 != null)
				{
					_btnCancle1.Click -= new System.EventHandler(this.btnCancle1_Click);
				}
				_btnCancle1 = value;
				if (_btnCancle1 != null)
				{
					_btnCancle1.Click += new System.EventHandler(this.btnCancle1_Click);
				}
			}
		}
		/// <summary>
		/// Wires btnCount2_Click by the same remove-then-add pattern.
		/// </summary>
		internal virtual Button btnCount2
		{
			get
			{
				return _btnCount2;
			}
			set
			{
				if (_btnCount2 != null)
				{
					_btnCount2.Click -= new System.EventHandler(this.btnCount2_Click);
				}
				_btnCount2 = value;
				if (_btnCount2 != null)
				{
					_btnCount2.Click += new System.EventHandler(this.btnCount2_Click);
				}
			}
		}
		/// <summary>
		/// Multi-line read-only text that btnCount2_Click replaces whole with the built message and
		/// btnCancle2_Click empties.
		/// </summary>
		internal virtual Compona.Windows.Forms.TextEditControl txtResult
		{
			get
			{
				return _txtResult;
			}
			set
			{
				_txtResult = value;
			}
		}
		/// <summary>
		/// Annual loan rate for the plan page; btnCount2_Click takes the number before "%" as a
		/// whole percent and divides it by 1200 for the monthly rate.
		/// </summary>
		internal virtual Compona.Windows.Forms.PercentEditControl txtRate
		{
			get
			{
				return _txtRate;
			}
			set
			{
				_txtRate = value;
			}
		}
		internal virtual Compona.Windows.Forms.CurrencyEditControl txtNowPrice
		{
			get
			{
				return _txtNowPrice;
			}
			set
			{
				_txtNowPrice = value;
			}
		}
		internal virtual Compona.Windows.Forms.IntegerEditControl txtPlanYear
		{
			get
			{
				return _txtPlanYear;
			}
			set
			{
				_txtPlanYear = value;
			}
		}
		/// <summary>
		/// Expected yearly price rise; it is read as a whole percent and compounded once per year
		/// of waiting minus one.
		/// </summary>
		internal virtual Compona.Windows.Forms.PercentEditControl txtRisePercent
		{
			get
			{
				return _txtRisePercent;
			}
			set
			{
				_txtRisePercent = value;
			}
		}
		internal virtual Compona.Windows.Forms.IntegerEditControl txtYear
		{
			get
			{
				return _txtYear;
			}
			set
			{
				_txtYear = value;
			}
		}
		internal virtual Button btnCancle2
		{
			get
			{
				return _btnCancle2;
			}
			set
			{
				if (_btnCancle2 != null)
				{
					_btnCancle2.Click -= new System.EventHandler(this.btnCancle2_Click);
				}
				_btnCancle2 = value;
				if (_btnCancle2 != null)
				{
					_btnCancle2.Click += new System.EventHandler(this.btnCancle2_Click);
				}
			}
		}
		/// <summary>
		/// Loan share in tenths, from "8成" down to "2成". Its digit is parsed and divided by 10, so
		/// "8成" lends 80 % of the house total.
		/// </summary>
		internal virtual ComboBoxEdit cmbPercent
		{
			get
			{
				return _cmbPercent;
			}
			set
			{
				_cmbPercent = value;
			}
		}
		/// <summary>
		/// Term picker from 2 to 30 years. Only the number before "年" is used, and the month count
		/// is recomputed as years × 12 rather than read from the brackets.
		/// </summary>
		internal virtual ComboBoxEdit cmbYear
		{
			get
			{
				return _cmbYear;
			}
			set
			{
				_cmbYear = value;
			}
		}
		internal virtual Compona.Windows.Forms.CurrencyEditControl txtTotalPay
		{
			get
			{
				return _txtTotalPay;
			}
			set
			{
				_txtTotalPay = value;
			}
		}
		internal virtual Compona.Windows.Forms.PercentEditControl txtPlanFirstPay
		{
			get
			{
				return _txtPlanFirstPay;
			}
			set
			{
				_txtPlanFirstPay = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label17
		{
			get
			{
				return _Label17;
			}
			set
			{
				_Label17 = value;
			}
		}

		/// <summary>
		/// Backing fields for the properties above; apart from the button setters, which swap
		/// handlers on them, all code in the class reaches them through those properties.
		/// </summary>
		private System.Windows.Forms.Label _Label6;
		private Compona.Windows.Forms.CurrencyEditControl _txtMonthPay;
		private Compona.Windows.Forms.CurrencyEditControl _txtAccrual;
		private Button _btnCount2;
		private GroupBox _GroupBox1;
		private PictureBox _PictureBox1;
		private DocumentContainer _DocumentContainer1;
		private Compona.Windows.Forms.TextEditControl _txtResult;
		private DockControl _DockControl1;
		private Label _Label8;
		private Label _Label4;
		private Label _Label9;
		private Compona.Windows.Forms.PercentEditControl _txtRate;
		private Label _Label10;
		private DockControl _DockControl2;
		private Label _Label11;
		private Compona.Windows.Forms.CurrencyEditControl _txtNowPrice;
		private GroupBox _GroupBox4;
		private Compona.Windows.Forms.CurrencyEditControl _txtLoanTotal;
		private Label _Label5;
		private GroupBox _GroupBox3;
		private Compona.Windows.Forms.IntegerEditControl _txtPlanYear;
		private Compona.Windows.Forms.CurrencyEditControl _txtHouseTotal;
		private Button _btnCancle1;
		private Label _Label3;
		private Compona.Windows.Forms.PercentEditControl _txtRisePercent;
		private Compona.Windows.Forms.IntegerEditControl _txtYear;
		private Label _Label12;
		private Label _Label13;
		private Label _Label14;
		private Label _Label15;
		private Label _Label2;
		private Label _Label16;
		private GroupBox _GroupBox5;
		private Compona.Windows.Forms.CurrencyEditControl _txtPrice;
		private Compona.Windows.Forms.DecimalEditControl _txtArea;
		private Label _Label1;
		private Button _btnCount1;
		private Label _Label7;
		private GroupBox _GroupBox2;
		private Button _btnCancle2;
		private Label _Label17;
		private Compona.Windows.Forms.PercentEditControl _txtPlanFirstPay;
		private Compona.Windows.Forms.CurrencyEditControl _txtTotalPay;
		private ComboBoxEdit _cmbYear;
		private ComboBoxEdit _cmbPercent;
		private Compona.Windows.Forms.CurrencyEditControl _txtFirstPay;

		//注意: 以下过程是 Windows 窗体设计器所必需的
		//可以使用 Windows 窗体设计器修改它。
		//不要使用代码编辑器修改它。
		[System.Diagnostics.DebuggerStepThrough()]
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(frmMain));
			this.DocumentContainer1 = new TD.SandDock.DocumentContainer();
			this.DockControl1 = new TD.SandDock.DockControl();
			this.btnCount1 = new System.Windows.Forms.Button();
			this.GroupBox3 = new System.Windows.Forms.GroupBox();
			this.txtHouseTotal = new Compona.Windows.Forms.CurrencyEditControl();
			this.Label5 = new System.Windows.Forms.Label();
			this.Label6 = new System.Windows.Forms.Label();
			this.Label7 = new System.Windows.Forms.Label();
			this.Label8 = new System.Windows.Forms.Label();
			this.Label9 = new System.Windows.Forms.Label();
			this.Label10 = new System.Windows.Forms.Label();
			this.txtLoanTotal = new Compona.Windows.Forms.CurrencyEditControl();
			this.txtFirstPay = new Compona.Windows.Forms.CurrencyEditControl();
			this.txtMonthPay = new Compona.Windows.Forms.CurrencyEditControl();
			this.txtTotalPay = new Compona.Windows.Forms.CurrencyEditControl();
			this.txtAccrual = new Compona.Windows.Forms.CurrencyEditControl();
			this.GroupBox2 = new System.Windows.Forms.GroupBox();
			this.cmbPercent = new DevExpress.XtraEditors.ComboBoxEdit();
			this.Label1 = new System.Windows.Forms.Label();
			this.txtPrice = new Compona.Windows.Forms.CurrencyEditControl();
			this.txtArea = new Compona.Windows.Forms.DecimalEditControl();
			this.Label2 = new System.Windows.Forms.Label();
			this.Label3 = new System.Windows.Forms.Label();
			this.Label4 = new System.Windows.Forms.Label();
			this.cmbYear = new DevExpress.XtraEditors.ComboBoxEdit();
			this.GroupBox1 = new System.Windows.Forms.GroupBox();
			this.PictureBox1 = new System.Windows.Forms.PictureBox();
			this.btnCancle1 = new System.Windows.Forms.Button();
			this.DockControl2 = new TD.SandDock.DockControl();
			this.btnCount2 = new System.Windows.Forms.Button();
			this.GroupBox5 = new System.Windows.Forms.GroupBox();
			this.txtResult = new Compona.Windows.Forms.TextEditControl();
			this.GroupBox4 = new System.Windows.Forms.GroupBox();
			this.txtPlanFirstPay = new Compona.Windows.Forms.PercentEditControl();
			this.txtRate = new Compona.Windows.Forms.PercentEditControl();
			this.txtNowPrice = new Compona.Windows.Forms.CurrencyEditControl();
			this.txtPlanYear = new Compona.Windows.Forms.IntegerEditControl();
			this.Label12 = new System.Windows.Forms.Label();
			this.Label15 = new System.Windows.Forms.Label();
			this.txtRisePercent = new Compona.Windows.Forms.PercentEditControl();
			this.txtYear = new Compona.Windows.Forms.IntegerEditControl();
			this.Label11 = new System.Windows.Forms.Label();
			this.Label13 = new System.Windows.Forms.Label();
			this.Label16 = new System.Windows.Forms.Label();
			this.Label14 = new System.Windows.Forms.Label();
			this.btnCancle2 = new System.Windows.Forms.Button();
			this.Label17 = new System.Windows.Forms.Label();
			this.DocumentContainer1.SuspendLayout();
			this.DockControl1.SuspendLayout();
			this.GroupBox3.SuspendLayout();
			this.GroupBox2.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.cmbPercent.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.cmbYear.Properties)).BeginInit();
			this.GroupBox1.SuspendLayout();
			this.DockControl2.SuspendLayout();
			this.GroupBox5.SuspendLayout();
			this.GroupBox4.SuspendLayout();
			this.SuspendLayout();
			//
			//DocumentContainer1
			//
			this.DocumentContainer1.Controls.Add(this.DockControl1);
			this.DocumentContainer1.Controls.Add(this.DockControl2);
			this.DocumentContainer1.Cursor = System.Windows.Forms.Cursors.Default;
			this.DocumentContainer1.Guid = new System.Guid("c5bb89c4-3e56-4a8d-bfb1-468ae2f6699a");
			this.DocumentContainer1.LayoutSystem = new TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, new TD.SandDock.LayoutSystemBase[] {new TD.SandDock.DocumentLayoutSystem(534, 406, new TD.SandDock.DockControl[] {DockControl1, DockControl2}, DockControl1)});
			this.DocumentContainer1.Location = new System.Drawing.Point(0, 0);
			this.DocumentContainer1.Manager = null;
			this.DocumentContainer1.Name = "DocumentContainer1";
			this.DocumentContainer1.Size = new System.Drawing.Size(536, 408);
			this.DocumentContainer1.TabIndex = 0;
			//
			//DockControl1
			//
			this.DockControl1.Closable = false;
			this.DockControl1.Controls.Add(this.Label17);
			this.DockControl1.Controls.Add(this.btnCount1);
			this.DockControl1.Controls.Add(this.GroupBox3);
			this.DockControl1.Controls.Add(this.GroupBox2);
			this.DockControl1.Controls.Add(this.GroupBox1);
			this.DockControl1.Controls.Add(this.btnCancle1);
			this.DockControl1.Guid = new System.Guid("47d5d598-3957-4f74-ad56-50336b38112a");
			this.DockControl1.Location = new System.Drawing.Point(3, 24);
			this.DockControl1.Name = "DockControl1";
			this.DockControl1.Size = new System.Drawing.Size(530, 381);
			this.DockControl1.TabIndex = 0;
			this.DockControl1.Text = "按揭贷款";
			//
			//btnCount1
			//
			this.btnCount1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.btnCount1.Location = new System.Drawing.Point(48, 320);
			this.btnCount1.Name = "btnCount1";
			this.btnCount1.Size = new System.Drawing.Size(72, 24);
			this.btnCount1.TabIndex = 1;
			this.btnCount1.Text = "计  算";
			//
			//GroupBox3
			//
			this.GroupBox3.Controls.Add(this.txtHouseTotal);
			this.GroupBox3.Controls.Add(this.Label5);
			this.GroupBox3.Controls.Add(this.Label6);
			this.GroupBox3.Controls.Add(this.Label7);
			this.GroupBox3.Controls.Add(this.Label8);
			this.GroupBox3.Controls.Add(this.Label9);
			this.GroupBox3.Controls.Add(this.Label10);
			this.GroupBox3.Controls.Add(this.txtLoanTotal);
			this.GroupBox3.Controls.Add(this.txtFirstPay);
			this.GroupBox3.Controls.Add(this.txtMonthPay);
			this.GroupBox3.Controls.Add(this.txtTotalPay);
			this.GroupBox3.Controls.Add(this.txtAccrual);
			this.GroupBox3.Location = new System.Drawing.Point(272, 144);
			this.GroupBox3.Name = "GroupBox3";
			this.GroupBox3.Size = new System.Drawing.Size(240, 216);
			this.GroupBox3.TabIndex = 3;
			this.GroupBox3.TabStop = false;
			this.GroupBox3.Text = "结果";
			//
			//txtHouseTotal
			//
			this.txtHouseTotal.AllowNull = true;
			this.txtHouseTotal.AutoSize = true;
			this.txtHouseTotal.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtHouseTotal.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtHouseTotal.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtHouseTotal.CustomBorder = false;
			this.txtHouseTotal.DecimalSymbol = '.';
			this.txtHouseTotal.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtHouseTotal.FormatDecimals = true;
			this.txtHouseTotal.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtHouseTotal.GroupSize = 3;
			this.txtHouseTotal.GroupSymbol = '\u00A0';
			this.txtHouseTotal.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtHouseTotal.Increment = 1;
			this.txtHouseTotal.Location = new System.Drawing.Point(88, 21);
			this.txtHouseTotal.MaxValue = 999999999999;
			this.txtHouseTotal.MinValue = 0;
			this.txtHouseTotal.Multiline = false;
			this.txtHouseTotal.Name = "txtHouseTotal";
			this.txtHouseTotal.NegativeForeColor = System.Drawing.Color.Red;
			this.txtHouseTotal.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtHouseTotal.NullString = "{null}";
			this.txtHouseTotal.ReadOnly = true;
			this.txtHouseTotal.ShowSpinButton = false;
			this.txtHouseTotal.Size = new System.Drawing.Size(128, 21);
			this.txtHouseTotal.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtHouseTotal.TabIndex = 0;
			this.txtHouseTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtHouseTotal.TextAreaEnabled = true;
			this.txtHouseTotal.Value = 0;
			this.txtHouseTotal.ValuePostfix = " USD";
			this.txtHouseTotal.ValuePrefix = "";
			//
			//Label5
			//
			this.Label5.Location = new System.Drawing.Point(24, 24);
			this.Label5.Name = "Label5";
			this.Label5.Size = new System.Drawing.Size(56, 23);
			this.Label5.TabIndex = 0;
			this.Label5.Text = "房款总额";
			//
			//Label6
			//
			this.Label6.Location = new System.Drawing.Point(24, 56);
			this.Label6.Name = "Label6";
			this.Label6.Size = new System.Drawing.Size(56, 23);
			this.Label6.TabIndex = 0;
			this.Label6.Text = "贷款总额";
			//
			//Label7
			//
			this.Label7.Location = new System.Drawing.Point(24, 88);
			this.Label7.Name = "Label7";
			this.Label7.Size = new System.Drawing.Size(56, 23);
			this.Label7.TabIndex = 0;
			this.Label7.Text = "首期付款";
			//
			//Label8
			//
			this.Label8.Location = new System.Drawing.Point(24, 120);
			this.Label8.Name = "Label8";
			this.Label8.Size = new System.Drawing.Size(56, 23);
			this.Label8.TabIndex = 0;
			this.Label8.Text = "月均还款";
			//
			//Label9
			//
			this.Label9.Location = new System.Drawing.Point(24, 152);
			this.Label9.Name = "Label9";
			this.Label9.Size = new System.Drawing.Size(56, 23);
			this.Label9.TabIndex = 0;
			this.Label9.Text = "还款总额";
			//
			//Label10
			//
			this.Label10.Location = new System.Drawing.Point(24, 184);
			this.Label10.Name = "Label10";
			this.Label10.Size = new System.Drawing.Size(56, 23);
			this.Label10.TabIndex = 0;
			this.Label10.Text = "支付息款";
			//
			//txtLoanTotal
			//
			this.txtLoanTotal.AllowNull = true;
			this.txtLoanTotal.AutoSize = true;
			this.txtLoanTotal.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtLoanTotal.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtLoanTotal.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtLoanTotal.CustomBorder = false;
			this.txtLoanTotal.DecimalSymbol = '.';
			this.txtLoanTotal.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtLoanTotal.FormatDecimals = true;
			this.txtLoanTotal.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtLoanTotal.GroupSize = 3;
			this.txtLoanTotal.GroupSymbol = '\u00A0';
			this.txtLoanTotal.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtLoanTotal.Increment = 1;
			this.txtLoanTotal.Location = new System.Drawing.Point(88, 53);
			this.txtLoanTotal.MaxValue = 999999999999;
			this.txtLoanTotal.MinValue = 0;
			this.txtLoanTotal.Multiline = false;
			this.txtLoanTotal.Name = "txtLoanTotal";
			this.txtLoanTotal.NegativeForeColor = System.Drawing.Color.Red;
			this.txtLoanTotal.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtLoanTotal.NullString = "{null}";
			this.txtLoanTotal.ReadOnly = true;
			this.txtLoanTotal.ShowSpinButton = false;
			this.txtLoanTotal.Size = new System.Drawing.Size(128, 21);
			this.txtLoanTotal.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtLoanTotal.TabIndex = 1;
			this.txtLoanTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtLoanTotal.TextAreaEnabled = true;
			this.txtLoanTotal.Value = 0;
			this.txtLoanTotal.ValuePostfix = " USD";
			this.txtLoanTotal.ValuePrefix = "";
			//
			//txtFirstPay
			//
			this.txtFirstPay.AllowNull = true;
			this.txtFirstPay.AutoSize = true;
			this.txtFirstPay.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtFirstPay.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtFirstPay.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtFirstPay.CustomBorder = false;
			this.txtFirstPay.DecimalSymbol = '.';
			this.txtFirstPay.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtFirstPay.FormatDecimals = true;
			this.txtFirstPay.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtFirstPay.GroupSize = 3;
			this.txtFirstPay.GroupSymbol = '\u00A0';
			this.txtFirstPay.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtFirstPay.Increment = 1;
			this.txtFirstPay.Location = new System.Drawing.Point(88, 85);
			this.txtFirstPay.MaxValue = 9999999;
			this.txtFirstPay.MinValue = 0;
			this.txtFirstPay.Multiline = false;
			this.txtFirstPay.Name = "txtFirstPay";
			this.txtFirstPay.NegativeForeColor = System.Drawing.Color.Red;
			this.txtFirstPay.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtFirstPay.NullString = "{null}";
			this.txtFirstPay.ReadOnly = true;
			this.txtFirstPay.ShowSpinButton = false;
			this.txtFirstPay.Size = new System.Drawing.Size(128, 21);
			this.txtFirstPay.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtFirstPay.TabIndex = 2;
			this.txtFirstPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtFirstPay.TextAreaEnabled = true;
			this.txtFirstPay.Value = 0;
			this.txtFirstPay.ValuePostfix = " USD";
			this.txtFirstPay.ValuePrefix = "";
			//
			//txtMonthPay
			//
			this.txtMonthPay.AllowNull = true;
			this.txtMonthPay.AutoSize = true;
			this.txtMonthPay.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtMonthPay.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtMonthPay.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtMonthPay.CustomBorder = false;
			this.txtMonthPay.DecimalSymbol = '.';
			this.txtMonthPay.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtMonthPay.FormatDecimals = true;
			this.txtMonthPay.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtMonthPay.GroupSize = 3;
			this.txtMonthPay.GroupSymbol = '\u00A0';
			this.txtMonthPay.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtMonthPay.Increment = 1;
			this.txtMonthPay.Location = new System.Drawing.Point(88, 117);
			this.txtMonthPay.MaxValue = 9999999;
			this.txtMonthPay.MinValue = 0;
			this.txtMonthPay.Multiline = false;
			this.txtMonthPay.Name = "txtMonthPay";
			this.txtMonthPay.NegativeForeColor = System.Drawing.Color.Red;
			this.txtMonthPay.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtMonthPay.NullString = "{null}";
			this.txtMonthPay.ReadOnly = true;
			this.txtMonthPay.ShowSpinButton = false;
			this.txtMonthPay.Size = new System.Drawing.Size(128, 21);
			this.txtMonthPay.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtMonthPay.TabIndex = 3;
			this.txtMonthPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtMonthPay.TextAreaEnabled = true;
			this.txtMonthPay.Value = 0;
			this.txtMonthPay.ValuePostfix = " USD";
			this.txtMonthPay.ValuePrefix = "";
			//
			//txtTotalPay
			//
			this.txtTotalPay.AllowNull = true;
			this.txtTotalPay.AutoSize = true;
			this.txtTotalPay.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtTotalPay.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtTotalPay.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtTotalPay.CustomBorder = false;
			this.txtTotalPay.DecimalSymbol = '.';
			this.txtTotalPay.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtTotalPay.FormatDecimals = true;
			this.txtTotalPay.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtTotalPay.GroupSize = 3;
			this.txtTotalPay.GroupSymbol = '\u00A0';
			this.txtTotalPay.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtTotalPay.Increment = 1;
			this.txtTotalPay.Location = new System.Drawing.Point(88, 149);
			this.txtTotalPay.MaxValue = 9999999;
			this.txtTotalPay.MinValue = 0;
			this.txtTotalPay.Multiline = false;
			this.txtTotalPay.Name = "txtTotalPay";
			this.txtTotalPay.NegativeForeColor = System.Drawing.Color.Red;
			this.txtTotalPay.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtTotalPay.NullString = "{null}";
			this.txtTotalPay.ReadOnly = true;
			this.txtTotalPay.ShowSpinButton = false;
			this.txtTotalPay.Size = new System.Drawing.Size(128, 21);
			this.txtTotalPay.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtTotalPay.TabIndex = 4;
			this.txtTotalPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtTotalPay.TextAreaEnabled = true;
			this.txtTotalPay.Value = 0;
			this.txtTotalPay.ValuePostfix = " USD";
			this.txtTotalPay.ValuePrefix = "";
			//
			//txtAccrual
			//
			this.txtAccrual.AllowNull = true;
			this.txtAccrual.AutoSize = true;
			this.txtAccrual.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtAccrual.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtAccrual.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtAccrual.CustomBorder = false;
			this.txtAccrual.DecimalSymbol = '.';
			this.txtAccrual.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtAccrual.FormatDecimals = true;
			this.txtAccrual.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtAccrual.GroupSize = 3;
			this.txtAccrual.GroupSymbol = '\u00A0';
			this.txtAccrual.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtAccrual.Increment = 1;
			this.txtAccrual.Location = new System.Drawing.Point(88, 181);
			this.txtAccrual.MaxValue = 9999999;
			this.txtAccrual.MinValue = 0;
			this.txtAccrual.Multiline = false;
			this.txtAccrual.Name = "txtAccrual";
			this.txtAccrual.NegativeForeColor = System.Drawing.Color.Red;
			this.txtAccrual.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtAccrual.NullString = "{null}";
			this.txtAccrual.ReadOnly = true;
			this.txtAccrual.ShowSpinButton = false;
			this.txtAccrual.Size = new System.Drawing.Size(128, 21);
			this.txtAccrual.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtAccrual.TabIndex = 5;
			this.txtAccrual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtAccrual.TextAreaEnabled = true;
			this.txtAccrual.Value = 0;
			this.txtAccrual.ValuePostfix = " USD";
			this.txtAccrual.ValuePrefix = "";
			//
			//GroupBox2
			//
			this.GroupBox2.Controls.Add(this.cmbPercent);
			this.GroupBox2.Controls.Add(this.Label1);
			this.GroupBox2.Controls.Add(this.txtPrice);
			this.GroupBox2.Controls.Add(this.txtArea);
			this.GroupBox2.Controls.Add(this.Label2);
			this.GroupBox2.Controls.Add(this.Label3);
			this.GroupBox2.Controls.Add(this.Label4);
			this.GroupBox2.Controls.Add(this.cmbYear);
			this.GroupBox2.Location = new System.Drawing.Point(24, 144);
			this.GroupBox2.Name = "GroupBox2";
			this.GroupBox2.Size = new System.Drawing.Size(240, 160);
			this.GroupBox2.TabIndex = 0;
			this.GroupBox2.TabStop = false;
			this.GroupBox2.Text = "基本资料";
			//
			//cmbPercent
			//
			this.cmbPercent.EditValue = "8成";
			this.cmbPercent.Location = new System.Drawing.Point(88, 83);
			this.cmbPercent.Name = "cmbPercent";
			this.cmbPercent.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.cmbPercent.Properties.Items.AddRange(new object[] {"8成", "7成", "6成", "5成", "4成", "3成", "2成"});
			this.cmbPercent.Size = new System.Drawing.Size(88, 19);
			this.cmbPercent.TabIndex = 2;
			//
			//Label1
			//
			this.Label1.Location = new System.Drawing.Point(24, 24);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(56, 23);
			this.Label1.TabIndex = 2;
			this.Label1.Text = "单价";
			//
			//txtPrice
			//
			this.txtPrice.AllowNull = true;
			this.txtPrice.AutoSize = true;
			this.txtPrice.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtPrice.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtPrice.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtPrice.CustomBorder = false;
			this.txtPrice.DecimalSymbol = '.';
			this.txtPrice.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtPrice.FormatDecimals = true;
			this.txtPrice.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtPrice.GroupSize = 3;
			this.txtPrice.GroupSymbol = '\u00A0';
			this.txtPrice.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtPrice.Increment = 1;
			this.txtPrice.Location = new System.Drawing.Point(88, 20);
			this.txtPrice.MaxValue = 1000000;
			this.txtPrice.MinValue = 0;
			this.txtPrice.Multiline = false;
			this.txtPrice.Name = "txtPrice";
			this.txtPrice.NegativeForeColor = System.Drawing.Color.Red;
			this.txtPrice.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtPrice.NullString = "{null}";
			this.txtPrice.ReadOnly = false;
			this.txtPrice.ShowSpinButton = false;
			this.txtPrice.Size = new System.Drawing.Size(128, 21);
			this.txtPrice.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtPrice.TabIndex = 0;
			this.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtPrice.TextAreaEnabled = true;
			this.txtPrice.Value = 0;
			this.txtPrice.ValuePostfix = " USD";
			this.txtPrice.ValuePrefix = "";
			//
			//txtArea
			//
			this.txtArea.AllowNull = true;
			this.txtArea.AutoSize = true;
			this.txtArea.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtArea.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtArea.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtArea.CustomBorder = false;
			this.txtArea.DecimalSymbol = '.';
			this.txtArea.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtArea.FormatDecimals = true;
			this.txtArea.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtArea.GroupSize = 3;
			this.txtArea.GroupSymbol = '\u00A0';
			this.txtArea.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtArea.Increment = 1;
			this.txtArea.Location = new System.Drawing.Point(88, 51);
			this.txtArea.MaxValue = 10000;
			this.txtArea.MinValue = 0;
			this.txtArea.Multiline = false;
			this.txtArea.Name = "txtArea";
			this.txtArea.NegativeForeColor = System.Drawing.Color.Red;
			this.txtArea.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtArea.NullString = "{null}";
			this.txtArea.ReadOnly = false;
			this.txtArea.ShowSpinButton = false;
			this.txtArea.Size = new System.Drawing.Size(128, 21);
			this.txtArea.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtArea.TabIndex = 1;
			this.txtArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtArea.TextAreaEnabled = true;
			this.txtArea.Value = 0;
			this.txtArea.ValuePostfix = "";
			this.txtArea.ValuePrefix = "";
			//
			//Label2
			//
			this.Label2.Location = new System.Drawing.Point(24, 55);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(56, 23);
			this.Label2.TabIndex = 2;
			this.Label2.Text = "面积";
			//
			//Label3
			//
			this.Label3.Location = new System.Drawing.Point(24, 87);
			this.Label3.Name = "Label3";
			this.Label3.Size = new System.Drawing.Size(56, 23);
			this.Label3.TabIndex = 2;
			this.Label3.Text = "按揭成数";
			//
			//Label4
			//
			this.Label4.Location = new System.Drawing.Point(24, 120);
			this.Label4.Name = "Label4";
			this.Label4.Size = new System.Drawing.Size(56, 23);
			this.Label4.TabIndex = 2;
			this.Label4.Text = "按揭年数";
			//
			//cmbYear
			//
			this.cmbYear.EditValue = "10年(120期)";
			this.cmbYear.Location = new System.Drawing.Point(88, 116);
			this.cmbYear.Name = "cmbYear";
			this.cmbYear.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.cmbYear.Properties.Items.AddRange(new object[] {"2年(24期)", "3年(36期)", "4年(48期)", "5年(60期)", "6年(72期)", "7年(84期)", "8年(96期)", "9年(108期)", "10年(120期)", "15年(180期)", "20年(240期)", "25年(300期)", "30年(360期)"});
			this.cmbYear.Size = new System.Drawing.Size(88, 19);
			this.cmbYear.TabIndex = 3;
			//
			//GroupBox1
			//
			this.GroupBox1.Controls.Add(this.PictureBox1);
			this.GroupBox1.Location = new System.Drawing.Point(24, 8);
			this.GroupBox1.Name = "GroupBox1";
			this.GroupBox1.Size = new System.Drawing.Size(488, 128);
			this.GroupBox1.TabIndex = 4;
			this.GroupBox1.TabStop = false;
			this.GroupBox1.Text = "个人商业按揭贷款利率";
			//
			//PictureBox1
			//
			this.PictureBox1.Image = ((System.Drawing.Image)(resources.GetObject("PictureBox1.Image")));
			this.PictureBox1.Location = new System.Drawing.Point(20, 32);
			this.PictureBox1.Name = "PictureBox1";
			this.PictureBox1.Size = new System.Drawing.Size(448, 80);
			this.PictureBox1.TabIndex = 0;
			this.PictureBox1.TabStop = false;
			//
			//btnCancle1
			//
			this.btnCancle1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.btnCancle1.Location = new System.Drawing.Point(168, 320);
			this.btnCancle1.Name = "btnCancle1";
			this.btnCancle1.Size = new System.Drawing.Size(72, 24);
			this.btnCancle1.TabIndex = 2;
			this.btnCancle1.Text = "取  消";
			//
			//DockControl2
			//
			this.DockControl2.Closable = false;
			this.DockControl2.Controls.Add(this.btnCount2);
			this.DockControl2.Controls.Add(this.GroupBox5);
			this.DockControl2.Controls.Add(this.GroupBox4);
			this.DockControl2.Controls.Add(this.btnCancle2);
			this.DockControl2.Guid = new System.Guid("67dd99b1-815d-479b-9eca-be3dfea4be34");
			this.DockControl2.Location = new System.Drawing.Point(3, 24);
			this.DockControl2.Name = "DockControl2";
			this.DockControl2.Size = new System.Drawing.Size(530, 381);
			this.DockControl2.TabIndex = 0;
			this.DockControl2.Text = "买房计划";
			//
			//btnCount2
			//
			this.btnCount2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.btnCount2.Location = new System.Drawing.Point(120, 320);
			this.btnCount2.Name = "btnCount2";
			this.btnCount2.Size = new System.Drawing.Size(120, 32);
			this.btnCount2.TabIndex = 1;
			this.btnCount2.Text = "计    算";
			//
			//GroupBox5
			//
			this.GroupBox5.Controls.Add(this.txtResult);
			this.GroupBox5.Location = new System.Drawing.Point(280, 16);
			this.GroupBox5.Name = "GroupBox5";
			this.GroupBox5.Size = new System.Drawing.Size(240, 272);
			this.GroupBox5.TabIndex = 3;
			this.GroupBox5.TabStop = false;
			this.GroupBox5.Text = "结果";
			//
			//txtResult
			//
			this.txtResult.AutoSize = true;
			this.txtResult.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtResult.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtResult.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtResult.CustomBorder = false;
			this.txtResult.Font = new System.Drawing.Font("宋体", 9, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(134)));
			this.txtResult.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtResult.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtResult.Location = new System.Drawing.Point(16, 45);
			this.txtResult.MaxLength = 32767;
			this.txtResult.Multiline = true;
			this.txtResult.Name = "txtResult";
			this.txtResult.ReadOnly = true;
			this.txtResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
			this.txtResult.Size = new System.Drawing.Size(208, 195);
			this.txtResult.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtResult.TabIndex = 0;
			this.txtResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Left;
			this.txtResult.TextAreaEnabled = true;
			//
			//GroupBox4
			//
			this.GroupBox4.Controls.Add(this.txtPlanFirstPay);
			this.GroupBox4.Controls.Add(this.txtRate);
			this.GroupBox4.Controls.Add(this.txtNowPrice);
			this.GroupBox4.Controls.Add(this.txtPlanYear);
			this.GroupBox4.Controls.Add(this.Label12);
			this.GroupBox4.Controls.Add(this.Label15);
			this.GroupBox4.Controls.Add(this.txtRisePercent);
			this.GroupBox4.Controls.Add(this.txtYear);
			this.GroupBox4.Controls.Add(this.Label11);
			this.GroupBox4.Controls.Add(this.Label13);
			this.GroupBox4.Controls.Add(this.Label16);
			this.GroupBox4.Controls.Add(this.Label14);
			this.GroupBox4.Location = new System.Drawing.Point(16, 16);
			this.GroupBox4.Name = "GroupBox4";
			this.GroupBox4.Size = new System.Drawing.Size(256, 272);
			this.GroupBox4.TabIndex = 0;
			this.GroupBox4.TabStop = false;
			this.GroupBox4.Text = "计划";
			//
			//txtPlanFirstPay
			//
			this.txtPlanFirstPay.AllowNull = true;
			this.txtPlanFirstPay.AutoSize = true;
			this.txtPlanFirstPay.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtPlanFirstPay.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtPlanFirstPay.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtPlanFirstPay.CustomBorder = false;
			this.txtPlanFirstPay.DecimalSymbol = '.';
			this.txtPlanFirstPay.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtPlanFirstPay.FormatDecimals = true;
			this.txtPlanFirstPay.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtPlanFirstPay.GroupSize = 0;
			this.txtPlanFirstPay.GroupSymbol = '\u00A0';
			this.txtPlanFirstPay.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtPlanFirstPay.Increment = 1;
			this.txtPlanFirstPay.Location = new System.Drawing.Point(144, 115);
			this.txtPlanFirstPay.MaxValue = 1;
			this.txtPlanFirstPay.MinValue = 0;
			this.txtPlanFirstPay.Mode = Compona.Windows.Forms.PercentMode.Auto;
			this.txtPlanFirstPay.Multiline = false;
			this.txtPlanFirstPay.Name = "txtPlanFirstPay";
			this.txtPlanFirstPay.NegativeForeColor = System.Drawing.Color.Red;
			this.txtPlanFirstPay.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtPlanFirstPay.NullString = "{null}";
			this.txtPlanFirstPay.ReadOnly = false;
			this.txtPlanFirstPay.ShowDropDownButton = false;
			this.txtPlanFirstPay.ShowSpinButton = false;
			this.txtPlanFirstPay.Size = new System.Drawing.Size(93, 21);
			this.txtPlanFirstPay.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtPlanFirstPay.TabIndex = 2;
			this.txtPlanFirstPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtPlanFirstPay.TextAreaEnabled = true;
			this.txtPlanFirstPay.Value = 0;
			this.txtPlanFirstPay.ValuePostfix = " %";
			this.txtPlanFirstPay.ValuePrefix = "";
			//
			//txtRate
			//
			this.txtRate.AllowNull = true;
			this.txtRate.AutoSize = true;
			this.txtRate.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtRate.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtRate.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtRate.CustomBorder = false;
			this.txtRate.DecimalSymbol = '.';
			this.txtRate.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtRate.FormatDecimals = true;
			this.txtRate.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtRate.GroupSize = 0;
			this.txtRate.GroupSymbol = '\u00A0';
			this.txtRate.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtRate.Increment = 1;
			this.txtRate.Location = new System.Drawing.Point(144, 185);
			this.txtRate.MaxValue = 1;
			this.txtRate.MinValue = 0;
			this.txtRate.Mode = Compona.Windows.Forms.PercentMode.Auto;
			this.txtRate.Multiline = false;
			this.txtRate.Name = "txtRate";
			this.txtRate.NegativeForeColor = System.Drawing.Color.Red;
			this.txtRate.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtRate.NullString = "{null}";
			this.txtRate.ReadOnly = false;
			this.txtRate.ShowDropDownButton = false;
			this.txtRate.ShowSpinButton = false;
			this.txtRate.Size = new System.Drawing.Size(93, 21);
			this.txtRate.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtRate.TabIndex = 4;
			this.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtRate.TextAreaEnabled = true;
			this.txtRate.Value = 0;
			this.txtRate.ValuePostfix = " %";
			this.txtRate.ValuePrefix = "";
			//
			//txtNowPrice
			//
			this.txtNowPrice.AllowNull = true;
			this.txtNowPrice.AutoSize = true;
			this.txtNowPrice.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtNowPrice.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtNowPrice.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtNowPrice.CustomBorder = false;
			this.txtNowPrice.DecimalSymbol = '.';
			this.txtNowPrice.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtNowPrice.FormatDecimals = true;
			this.txtNowPrice.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtNowPrice.GroupSize = 3;
			this.txtNowPrice.GroupSymbol = '\u00A0';
			this.txtNowPrice.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtNowPrice.Increment = 1;
			this.txtNowPrice.Location = new System.Drawing.Point(144, 80);
			this.txtNowPrice.MaxValue = 9999999;
			this.txtNowPrice.MinValue = 0;
			this.txtNowPrice.Multiline = false;
			this.txtNowPrice.Name = "txtNowPrice";
			this.txtNowPrice.NegativeForeColor = System.Drawing.Color.Red;
			this.txtNowPrice.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtNowPrice.NullString = "{null}";
			this.txtNowPrice.ReadOnly = false;
			this.txtNowPrice.ShowSpinButton = false;
			this.txtNowPrice.Size = new System.Drawing.Size(93, 21);
			this.txtNowPrice.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtNowPrice.TabIndex = 1;
			this.txtNowPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtNowPrice.TextAreaEnabled = true;
			this.txtNowPrice.Value = 0;
			this.txtNowPrice.ValuePostfix = " USD";
			this.txtNowPrice.ValuePrefix = "";
			//
			//txtPlanYear
			//
			this.txtPlanYear.AllowNull = true;
			this.txtPlanYear.AutoSize = true;
			this.txtPlanYear.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtPlanYear.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtPlanYear.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtPlanYear.CustomBorder = false;
			this.txtPlanYear.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtPlanYear.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtPlanYear.GroupSize = 3;
			this.txtPlanYear.GroupSymbol = '\u00A0';
			this.txtPlanYear.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtPlanYear.Increment = 1;
			this.txtPlanYear.Location = new System.Drawing.Point(144, 45);
			this.txtPlanYear.MaxValue = 100;
			this.txtPlanYear.MinValue = 0;
			this.txtPlanYear.Multiline = false;
			this.txtPlanYear.Name = "txtPlanYear";
			this.txtPlanYear.NegativeForeColor = System.Drawing.Color.Red;
			this.txtPlanYear.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtPlanYear.NullString = "{null}";
			this.txtPlanYear.ReadOnly = false;
			this.txtPlanYear.ShowSpinButton = false;
			this.txtPlanYear.Size = new System.Drawing.Size(93, 21);
			this.txtPlanYear.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtPlanYear.TabIndex = 0;
			this.txtPlanYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtPlanYear.TextAreaEnabled = true;
			this.txtPlanYear.Value = 0;
			this.txtPlanYear.ValuePostfix = "";
			this.txtPlanYear.ValuePrefix = "";
			//
			//Label12
			//
			this.Label12.Location = new System.Drawing.Point(16, 83);
			this.Label12.Name = "Label12";
			this.Label12.TabIndex = 0;
			this.Label12.Text = "目前房子的价格";
			//
			//Label15
			//
			this.Label15.Location = new System.Drawing.Point(16, 188);
			this.Label15.Name = "Label15";
			this.Label15.TabIndex = 0;
			this.Label15.Text = "预期贷款年利率";
			//
			//txtRisePercent
			//
			this.txtRisePercent.AllowNull = true;
			this.txtRisePercent.AutoSize = true;
			this.txtRisePercent.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtRisePercent.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtRisePercent.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtRisePercent.CustomBorder = false;
			this.txtRisePercent.DecimalSymbol = '.';
			this.txtRisePercent.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtRisePercent.FormatDecimals = true;
			this.txtRisePercent.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtRisePercent.GroupSize = 0;
			this.txtRisePercent.GroupSymbol = '\u00A0';
			this.txtRisePercent.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtRisePercent.Increment = 1;
			this.txtRisePercent.Location = new System.Drawing.Point(144, 150);
			this.txtRisePercent.MaxValue = 1;
			this.txtRisePercent.MinValue = 0;
			this.txtRisePercent.Mode = Compona.Windows.Forms.PercentMode.Auto;
			this.txtRisePercent.Multiline = false;
			this.txtRisePercent.Name = "txtRisePercent";
			this.txtRisePercent.NegativeForeColor = System.Drawing.Color.Red;
			this.txtRisePercent.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtRisePercent.NullString = "{null}";
			this.txtRisePercent.ReadOnly = false;
			this.txtRisePercent.ShowDropDownButton = false;
			this.txtRisePercent.ShowSpinButton = false;
			this.txtRisePercent.Size = new System.Drawing.Size(93, 21);
			this.txtRisePercent.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtRisePercent.TabIndex = 3;
			this.txtRisePercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtRisePercent.TextAreaEnabled = true;
			this.txtRisePercent.Value = 0;
			this.txtRisePercent.ValuePostfix = " %";
			this.txtRisePercent.ValuePrefix = "";
			//
			//txtYear
			//
			this.txtYear.AllowNull = true;
			this.txtYear.AutoSize = true;
			this.txtYear.BorderStyle = Compona.Windows.Forms.BorderStyle.Fixed3D;
			this.txtYear.BorderColor = System.Drawing.Color.FromArgb(((System.Byte)(194)), ((System.Byte)(137)), ((System.Byte)(137)));
			this.txtYear.ButtonColor = System.Drawing.SystemColors.Control;
			this.txtYear.CustomBorder = false;
			this.txtYear.ForeColor = System.Drawing.SystemColors.WindowText;
			this.txtYear.FormatMode = Compona.Windows.Forms.FormatMode.Custom;
			this.txtYear.GroupSize = 3;
			this.txtYear.GroupSymbol = '\u00A0';
			this.txtYear.ImageAlign = Compona.Windows.Forms.ImageAlign.Left;
			this.txtYear.Increment = 1;
			this.txtYear.Location = new System.Drawing.Point(144, 220);
			this.txtYear.MaxValue = 100;
			this.txtYear.MinValue = 0;
			this.txtYear.Multiline = false;
			this.txtYear.Name = "txtYear";
			this.txtYear.NegativeForeColor = System.Drawing.Color.Red;
			this.txtYear.NegativeMode = Compona.Windows.Forms.NumberNegative.Sign;
			this.txtYear.NullString = "{null}";
			this.txtYear.ReadOnly = false;
			this.txtYear.ShowSpinButton = false;
			this.txtYear.Size = new System.Drawing.Size(93, 21);
			this.txtYear.Style = Compona.Drawing.ControlPaint.ControlStyle.Flat;
			this.txtYear.TabIndex = 5;
			this.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtYear.TextAreaEnabled = true;
			this.txtYear.Value = 0;
			this.txtYear.ValuePostfix = "";
			this.txtYear.ValuePrefix = "";
			//
			//Label11
			//
			this.Label11.Location = new System.Drawing.Point(16, 48);
			this.Label11.Name = "Label11";
			this.Label11.Size = new System.Drawing.Size(128, 23);
			this.Label11.TabIndex = 0;
			this.Label11.Text = "您打算几年后买一套房";
			//
			//Label13
			//
			this.Label13.Location = new System.Drawing.Point(16, 118);
			this.Label13.Name = "Label13";
			this.Label13.TabIndex = 0;
			this.Label13.Text = "您打算首付";
			//
			//Label16
			//
			this.Label16.Location = new System.Drawing.Point(16, 223);
			this.Label16.Name = "Label16";
			this.Label16.Size = new System.Drawing.Size(104, 23);
			this.Label16.TabIndex = 0;
			this.Label16.Text = "贷款期限（年）";
			//
			//Label14
			//
			this.Label14.Location = new System.Drawing.Point(16, 153);
			this.Label14.Name = "Label14";
			this.Label14.Size = new System.Drawing.Size(120, 23);
			this.Label14.TabIndex = 0;
			this.Label14.Text = "预期房子每年上涨";
			//
			//btnCancle2
			//
			this.btnCancle2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.btnCancle2.Location = new System.Drawing.Point(296, 320);
			this.btnCancle2.Name = "btnCancle2";
			this.btnCancle2.Size = new System.Drawing.Size(120, 32);
			this.btnCancle2.TabIndex = 2;
			this.btnCancle2.Text = "取    消";
			//
			//Label17
			//
			this.Label17.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.Label17.Location = new System.Drawing.Point(0, 365);
			this.Label17.Name = "Label17";
			this.Label17.Size = new System.Drawing.Size(530, 16);
			this.Label17.TabIndex = 5;
			this.Label17.Text = "http://blog.sample.example    author@sample.example";
			this.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			//
			//frmMain
			//
			this.AutoScaleBaseSize = new System.Drawing.Size(6, 14);
			this.ClientSize = new System.Drawing.Size(536, 408);
			this.Controls.Add(this.DocumentContainer1);
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.MaximizeBox = false;
			this.Name = "frmMain";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "购房按揭计算  V1.0    小明制造";
			this.DocumentContainer1.ResumeLayout(false);
			this.DockControl1.ResumeLayout(false);
			this.GroupBox3.ResumeLayout(false);
			this.GroupBox2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.cmbPercent.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.cmbYear.Properties)).EndInit();
			this.GroupBox1.ResumeLayout(false);
			this.DockControl2.ResumeLayout(false);
			this.GroupBox5.ResumeLayout(false);
			this.GroupBox4.ResumeLayout(false);
			this.ResumeLayout(false);
		}
		#endregion

		/// <summary>
		/// Windows Forms needs a single-threaded apartment on the UI thread; Application.Run blocks
		/// there until the form closes.
		/// </summary>
		[STAThread]
		public static void Main()
		{
			System.Windows.Forms.Application.Run(new frmMain());
		}

		private void btnCount1_Click(object sender, System.EventArgs e)
		{
			// Both inputs must be non-zero before computing. A zero price or area would make every
			// result zero, and an emptied field shows its NullString, which counts as empty.
			if (this.txtPrice.Text == this.txtPrice.NullString || double.Parse(this.txtPrice.Text) == 0)
			{
				MessageBox.Show("请输入住房单价！！");
				this.txtPrice.Focus();
				return ;
			}
			if (this.txtArea.Text == this.txtArea.NullString || double.Parse(this.txtArea.Text) == 0)
			{
				MessageBox.Show("请输入住房面积！！");
				this.txtArea.Focus();
				return ;
			}
			// Price and area stay in decimal, so HouseTotal, LoanTotal and FirstPay are exact;
			// only the annuity step passes through double.
			decimal Price = decimal.Parse(this.txtPrice.Text);
			decimal Area = decimal.Parse(this.txtArea.Text);
			decimal HouseTotal;
			decimal FirstPay;
			decimal LoanTotal;
			decimal TotalPay;
			decimal MonthPay;
			decimal Accrual;
			// Removing "成" leaves the tenths digit, for example "8成" gives 8.
			decimal PercentSet = short.Parse(cmbPercent.Text.Replace("成", ""));
			// Takes the digits before "年" as the year count. For example, "10年(120期)" gives "10",
			// and a plain "10" typed into the box stays "10".
			short Year = short.Parse(cmbYear.Text.Split('年')[0]);
			int Month = Year * 12;
			double Rate;
			// The annual rate is not entered on this page but chosen by term: 0.0477 for the 2 to
			// 5 year items and 0.0504 for 6 years and longer.
			if (Year < 6)
			{
				Rate = 0.0477;
			}
			else
			{
				Rate = 0.0504;
			}
			double MonthRate = Rate / 12;
			// Worked case: price 5000, area 100, "8成" and "10年(120期)" give HouseTotal 500000,
			// LoanTotal 400000 and FirstPay 100000, with MonthRate 0.0042 over 120 months.
			HouseTotal = Price * Area;
			LoanTotal = (HouseTotal * PercentSet) / 10;
			FirstPay = HouseTotal - LoanTotal;
			// Annuity payment r / (1 − (1 + r)^−n) × loan. For the worked case this is about
			// 0.01063 × 400000, roughly 4250 a month. Every listed term has at least 24 months and
			// r is fixed above zero, so the denominator is positive.
			MonthPay = (decimal) (MonthRate / (1 - 1 / Math.Pow(1 + MonthRate, Month)) * Convert.ToDouble(LoanTotal));
			// Uses the unrounded MonthPay, so the worked case gives about 510000 repaid and about
			// 110000 interest, which can differ slightly from the shown monthly figure × months.
			TotalPay = MonthPay * Month;
			Accrual = TotalPay - LoanTotal;
			// Each value is multiplied by 100, rounded to 5 places and divided by 100, keeping at
			// most 7 decimals before it is converted to double for the control's Value.
			this.txtHouseTotal.Value = Convert.ToDouble(decimal.Divide(decimal.Round(HouseTotal * 100, 5), 100));
			this.txtLoanTotal.Value = Convert.ToDouble(decimal.Divide(decimal.Round(LoanTotal * 100, 5), 100));
			this.txtFirstPay.Value = Convert.ToDouble(decimal.Divide(decimal.Round(FirstPay * 100, 5), 100));
			this.txtMonthPay.Value = Convert.ToDouble(decimal.Divide(decimal.Round(MonthPay * 100, 5), 100));
			this.txtTotalPay.Value = Convert.ToDouble(decimal.Divide(decimal.Round(TotalPay * 100, 5), 100));
			this.txtAccrual.Value = Convert.ToDouble(decimal.Divide(decimal.Round(Accrual * 100, 5), 100));
		}

		/// <summary>
		/// Puts back the same values InitializeComponent sets, so a zero price or area again stops
		/// the next Calculate click at its first check.
		/// </summary>
		private void btnCancle1_Click(object sender, System.EventArgs e)
		{
			this.txtPrice.Value = 0;
			this.txtArea.Value = 0;
			cmbPercent.Text = "8成";
			cmbYear.Text = "10年(120期)";
			this.txtHouseTotal.Value = 0;
			this.txtLoanTotal.Value = 0;
			this.txtFirstPay.Value = 0;
			this.txtMonthPay.Value = 0;
			this.txtTotalPay.Value = 0;
			this.txtAccrual.Value = 0;
		}

		private void btnCount2_Click(object sender, System.EventArgs e)
		{
			// An emptied field shows its NullString; it is taken as empty before Text is parsed.
			if (this.txtPlanYear.Text == this.txtPlanYear.NullString || double.Parse(this.txtPlanYear.Text) == 0)
			{
				MessageBox.Show("请输入您打算几年后买一套住房！！");
				this.txtPlanYear.Focus();
				return ;
			}
			if (this.txtNowPrice.Text == this.txtNowPrice.NullString || double.Parse(this.txtNowPrice.Text) == 0)
			{
				MessageBox.Show("请输入目前房子的价格！！");
				this.txtNowPrice.Focus();
				return ;
			}
			// The percent fields are tested by exact, case-sensitive comparison of their displayed
			// text with "0.00 %", not by their Value.
			if (this.txtPlanFirstPay.Text == this.txtPlanFirstPay.NullString || string.Compare(this.txtPlanFirstPay.Text, "0.00 %", false) == 0)
			{
				MessageBox.Show("请输入首付比率！！");
				this.txtPlanFirstPay.Focus();
				return ;
			}
			if (this.txtRisePercent.Text == this.txtRisePercent.NullString || string.Compare(this.txtRisePercent.Text, "0.00 %", false) == 0)
			{
				MessageBox.Show("请输入预期房子每年上涨比率！！");
				this.txtRisePercent.Focus();
				return ;
			}
			if (this.txtRate.Text == this.txtRate.NullString || string.Compare(this.txtRate.Text, "0.00 %", false) == 0)
			{
				MessageBox.Show("请输入预期贷款年利率！！");
				this.txtRate.Focus();
				return ;
			}
			if (this.txtYear.Text == this.txtYear.NullString || double.Parse(this.txtYear.Text) == 0)
			{
				MessageBox.Show("请输入贷款期限！！！");
				this.txtYear.Focus();
				return ;
			}
			decimal PMonthSave;
			decimal PMonthpay;
			decimal PNowprice;
			decimal PFirstPayTotal;
			decimal PFirstPayPercent;
			decimal RatePercent;
			decimal RisePercent;
			// PlanYear was checked as non-zero above; it becomes the divisor in PMonthSave and the
			// exponent base in PMonthpay.
			short PlanYear = short.Parse(this.txtPlanYear.Text);
			PNowprice = decimal.Parse(this.txtNowPrice.Text);
			// Stripping "%" from text such as "30.00 %" leaves "30.00 ". decimal.Parse accepts
			// trailing white space by default, giving 30.00, a whole percent that later steps
			// divide by 100.
			PFirstPayPercent = decimal.Parse(this.txtPlanFirstPay.Text.Replace("%", ""));
			RisePercent = decimal.Parse(this.txtRisePercent.Text.Replace("%", ""));
			RatePercent = decimal.Parse(this.txtRate.Text.Replace("%", ""));
			// PYear sets the repayment length, 12 × PYear months, in the annuity formula below.
			short PYear = short.Parse(this.txtYear.Text);
			string TextMsg = "";
			// Monthly saving: the down-payment target (current price × share) spread over the
			// PlanYear × 12 months. For example, a price of 500000 with a 30 % share and 5 years
			// gives 150000 / 60 = 2500.
			PMonthSave = (decimal) (Convert.ToDouble( (PNowprice * PFirstPayPercent / 100 / 12)) / PlanYear);
			// Later instalment: the loaned part of today's price, (1 - share) × price, is grown by
			// the expected yearly rise, (1 + RisePercent)^(PlanYear - 1). It is then run through the
			// annuity formula with the monthly rate RatePercent / 1200 over 12 × PYear months. A
			// rate of zero is rejected above, so the final denominator is non-zero.
			PMonthpay = (decimal) (Convert.ToDouble(((1 - (PFirstPayPercent / 100)) * PNowprice)) * Math.Pow(Convert.ToDouble(1 + (RisePercent / 100)), PlanYear - 1) * Convert.ToDouble((RatePercent / 1200)) * Math.Pow(Convert.ToDouble(1 + (RatePercent / 1200)), 12 * PYear) / (Math.Pow(Convert.ToDouble(1 + (RatePercent / 1200)), 12 * PYear) - 1));
			// The down payment is taken on today's price, not the grown price used for PMonthpay;
			// 30 % of 500000 gives 150000.
			PFirstPayTotal = PFirstPayPercent / 100 * PNowprice;
			// Math.Round on a decimal rounds to two places with midpoint-to-even, so 2500.125
			// becomes 2500.12. The pieces are joined with blank lines between paragraphs.
			TextMsg = TextMsg + "    为了达到自己的目标，从现在起您每月应存下" + Math.Round(PMonthSave, 2) + "元。\r\n\r\n";
			TextMsg = TextMsg + "    " + PlanYear + "年后您的资金额就能达到贷款买房子需要支付的首期额" + Math.Round(PFirstPayTotal, 2) + "元啦！ \r\n\r\n";
			TextMsg = TextMsg + "    若申请贷款购买目前的房子，您每月的贷款还款额应为" + Math.Round(PMonthpay, 2) + "元。 \r\n\r\n";
			TextMsg = TextMsg + "    为了您理想中的家园，加油哦^_^";
			// The message is assigned in one step, replacing any earlier result.
			this.txtResult.Text = TextMsg;
		}

		/// <summary>
		/// Leaves every plan input at 0 and clears the message; no calculation runs here.
		/// </summary>
		private void btnCancle2_Click(object sender, System.EventArgs e)
		{
			this.txtPlanYear.Value = 0;
			this.txtNowPrice.Value = 0;
			this.txtPlanFirstPay.Value = 0;
			this.txtRisePercent.Value = 0;
			this.txtRate.Value = 0;
			this.txtYear.Value = 0;
			this.txtResult.Text = "";
		}
	}
}
