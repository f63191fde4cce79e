using W10MPCL;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace ModernUISettings
{
	[DesignerGenerated()]
	public partial class UCBackupMail : UserControl
	{

		//UserControl 將會耗用 Dispose 以清除元件清單。
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components != null)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		//為 Windows Form 設計工具的必要項
		private System.ComponentModel.IContainer components;

		//注意: 以下為 Windows Form 設計工具所需的程序
		//您可以使用 Windows Form 設計工具進行修改。
		//請不要使用程式碼編輯器進行修改。
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(UCBackupMail));
			this.btxBack = new DevComponents.DotNetBar.ButtonX();
			this.btxBackupMail = new DevComponents.DotNetBar.ButtonX();
			this.btxRestoreMail = new DevComponents.DotNetBar.ButtonX();
			this.FolderBrowserDialog1 = new FolderBrowserDialog();
			this.grbBackupMail = new GroupBox();
			this.lblBackupStatus = new Label();
			this.ProgressBar1 = new ProgressBar();
			this.lblBackupPeople = new Label();
			this.sbBackupPeople = new DevComponents.DotNetBar.Controls.SwitchButton();
			this.lblBackupEmail = new Label();
			this.sbBackupEmail = new DevComponents.DotNetBar.Controls.SwitchButton();
			this.lblBackupAccount = new Label();
			this.sbBackupAccount = new DevComponents.DotNetBar.Controls.SwitchButton();
			this.lblTitle = new System.Windows.Forms.Label();
			this.PictureBox1 = new System.Windows.Forms.PictureBox();
			grbBackupMail.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)PictureBox1).BeginInit();
			this.SuspendLayout();
			//
			//btxBack
			//
			this.btxBack.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.btxBack.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
			this.btxBack.Image = (System.Drawing.Image)resources.GetObject("btxBack.Image");
			this.btxBack.Location = new System.Drawing.Point(15, 427);
			this.btxBack.Name = "btxBack";
			this.btxBack.Size = new System.Drawing.Size(109, 34);
			this.btxBack.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.btxBack.TabIndex = 88;
			this.btxBack.Text = "返回(&B)";
			//
			//btxBackupMail
			//
			this.btxBackupMail.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.btxBackupMail.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
			this.btxBackupMail.Image = (System.Drawing.Image)resources.GetObject("btxBackupMail.Image");
			this.btxBackupMail.Location = new System.Drawing.Point(647, 427);
			this.btxBackupMail.Name = "btxBackupMail";
			this.btxBackupMail.Size = new System.Drawing.Size(109, 34);
			this.btxBackupMail.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.btxBackupMail.TabIndex = 90;
			this.btxBackupMail.Text = "備份(&S)";
			//
			//btxRestoreMail
			//
			this.btxRestoreMail.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.btxRestoreMail.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
			this.btxRestoreMail.Image = (System.Drawing.Image)resources.GetObject("btxRestoreMail.Image");
			this.btxRestoreMail.Location = new System.Drawing.Point(532, 427);
			this.btxRestoreMail.Name = "btxRestoreMail";
			this.btxRestoreMail.Size = new System.Drawing.Size(109, 34);
			this.btxRestoreMail.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.btxRestoreMail.TabIndex = 89;
			this.btxRestoreMail.Text = "回存(&R)";
			//
			//grbBackupMail
			//
			this.grbBackupMail.Controls.Add(this.lblBackupStatus);
			this.grbBackupMail.Controls.Add(this.ProgressBar1);
			this.grbBackupMail.Controls.Add(this.lblBackupPeople);
			this.grbBackupMail.Controls.Add(this.sbBackupPeople);
			this.grbBackupMail.Controls.Add(this.lblBackupEmail);
			this.grbBackupMail.Controls.Add(this.sbBackupEmail);
			this.grbBackupMail.Controls.Add(this.lblBackupAccount);
			this.grbBackupMail.Controls.Add(this.sbBackupAccount);
			this.grbBackupMail.Controls.Add(this.lblTitle);
			this.grbBackupMail.Controls.Add(this.PictureBox1);
			this.grbBackupMail.Location = new System.Drawing.Point(14, 4);
			this.grbBackupMail.Name = "grbBackupMail";
			this.grbBackupMail.Size = new System.Drawing.Size(741, 415);
			this.grbBackupMail.TabIndex = 91;
			this.grbBackupMail.TabStop = false;
			//
			//lblBackupStatus
			//
			this.lblBackupStatus.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
			this.lblBackupStatus.Location = new System.Drawing.Point(102, 325);
			this.lblBackupStatus.Name = "lblBackupStatus";
			this.lblBackupStatus.Size = new System.Drawing.Size(536, 28);
			this.lblBackupStatus.TabIndex = 111;
			this.lblBackupStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			//
			//ProgressBar1
			//
			this.ProgressBar1.Location = new System.Drawing.Point(41, 358);
			this.ProgressBar1.Name = "ProgressBar1";
			this.ProgressBar1.Size = new System.Drawing.Size(658, 23);
			this.ProgressBar1.TabIndex = 110;
			this.ProgressBar1.Visible = false;
			//
			//lblBackupPeople
			//
			this.lblBackupPeople.AutoSize = true;
			this.lblBackupPeople.BackColor = System.Drawing.Color.Transparent;
			this.lblBackupPeople.Location = new System.Drawing.Point(363, 263);
			this.lblBackupPeople.Name = "lblBackupPeople";
			this.lblBackupPeople.Size = new System.Drawing.Size(97, 19);
			this.lblBackupPeople.TabIndex = 109;
			this.lblBackupPeople.Text = "聯絡人信箱";
			//
			//sbBackupPeople
			//
			//
			//sbBackupPeople.BackgroundStyle
			//
			this.sbBackupPeople.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square;
			this.sbBackupPeople.Location = new System.Drawing.Point(262, 258);
			this.sbBackupPeople.Margin = new Padding(3, 5, 3, 5);
			this.sbBackupPeople.Name = "sbBackupPeople";
			this.sbBackupPeople.Size = new System.Drawing.Size(85, 30);
			this.sbBackupPeople.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.sbBackupPeople.TabIndex = 108;
			//
			//lblBackupEmail
			//
			this.lblBackupEmail.AutoSize = true;
			this.lblBackupEmail.BackColor = System.Drawing.Color.Transparent;
			this.lblBackupEmail.Location = new System.Drawing.Point(363, 212);
			this.lblBackupEmail.Name = "lblBackupEmail";
			this.lblBackupEmail.Size = new System.Drawing.Size(89, 19);
			this.lblBackupEmail.TabIndex = 107;
			this.lblBackupEmail.Text = "信件內容";
			//
			//sbBackupEmail
			//
			//
			//sbBackupEmail.BackgroundStyle
			//
			this.sbBackupEmail.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square;
			this.sbBackupEmail.Location = new System.Drawing.Point(262, 207);
			this.sbBackupEmail.Margin = new Padding(3, 5, 3, 5);
			this.sbBackupEmail.Name = "sbBackupEmail";
			this.sbBackupEmail.Size = new System.Drawing.Size(85, 30);
			this.sbBackupEmail.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.sbBackupEmail.TabIndex = 106;
			//
			//lblBackupAccount
			//
			this.lblBackupAccount.AutoSize = true;
			this.lblBackupAccount.BackColor = System.Drawing.Color.Transparent;
			this.lblBackupAccount.Location = new System.Drawing.Point(364, 156);
			this.lblBackupAccount.Name = "lblBackupAccount";
			this.lblBackupAccount.Size = new System.Drawing.Size(107, 19);
			this.lblBackupAccount.TabIndex = 105;
			this.lblBackupAccount.Text = "帳戶資訊檔";
			//
			//sbBackupAccount
			//
			//
			//sbBackupAccount.BackgroundStyle
			//
			this.sbBackupAccount.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square;
			this.sbBackupAccount.Location = new System.Drawing.Point(262, 152);
			this.sbBackupAccount.Margin = new Padding(3, 5, 3, 5);
			this.sbBackupAccount.Name = "sbBackupAccount";
			this.sbBackupAccount.Size = new System.Drawing.Size(85, 30);
			this.sbBackupAccount.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro;
			this.sbBackupAccount.TabIndex = 104;
			//
			//lblTitle
			//
			this.lblTitle.AutoSize = true;
			this.lblTitle.Font = new System.Drawing.Font("微軟正黑體", 15f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 134);
			this.lblTitle.ForeColor = System.Drawing.Color.Navy;
			this.lblTitle.Location = new System.Drawing.Point(182, 46);
			this.lblTitle.Name = "lblTitle";
			this.lblTitle.Size = new System.Drawing.Size(289, 28);
			this.lblTitle.TabIndex = 103;
			this.lblTitle.Text = "請選擇要備份的帳戶資訊";
			//
			//PictureBox1
			//
			this.PictureBox1.Image = (System.Drawing.Image)resources.GetObject("PictureBox1.Image");
			this.PictureBox1.Location = new System.Drawing.Point(30, 21);
			this.PictureBox1.Margin = new Padding(3, 5, 3, 5);
			this.PictureBox1.Name = "PictureBox1";
			this.PictureBox1.Size = new System.Drawing.Size(100, 100);
			this.PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize;
			this.PictureBox1.TabIndex = 102;
			this.PictureBox1.TabStop = false;
			//
			//UCBackupMail
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(96f, 96f);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.BackColor = System.Drawing.Color.White;
			this.Controls.Add(this.grbBackupMail);
			this.Controls.Add(this.btxBackupMail);
			this.Controls.Add(this.btxRestoreMail);
			this.Controls.Add(this.btxBack);
			this.Font = new System.Drawing.Font("微軟正黑體", 10.5f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
			this.Margin = new Padding(3, 5, 3, 5);
			this.Name = "UCBackupMail";
			this.Size = new System.Drawing.Size(768, 465);
			grbBackupMail.ResumeLayout(false);
			grbBackupMail.PerformLayout();
			((System.ComponentModel.ISupportInitialize)PictureBox1).EndInit();
			this.ResumeLayout(false);

		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("btxBack")]
		private DevComponents.DotNetBar.ButtonX _btxBack;
		[System.Runtime.CompilerServices.AccessedThroughProperty("btxBackupMail")]
		private DevComponents.DotNetBar.ButtonX _btxBackupMail;
		[System.Runtime.CompilerServices.AccessedThroughProperty("btxRestoreMail")]
		private DevComponents.DotNetBar.ButtonX _btxRestoreMail;
		[System.Runtime.CompilerServices.AccessedThroughProperty("FolderBrowserDialog1")]
		private FolderBrowserDialog _FolderBrowserDialog1;
		[System.Runtime.CompilerServices.AccessedThroughProperty("grbBackupMail")]
		private GroupBox _grbBackupMail;
		[System.Runtime.CompilerServices.AccessedThroughProperty("lblBackupStatus")]
		private Label _lblBackupStatus;
		[System.Runtime.CompilerServices.AccessedThroughProperty("ProgressBar1")]
		private ProgressBar _ProgressBar1;
		[System.Runtime.CompilerServices.AccessedThroughProperty("lblBackupPeople")]
		private Label _lblBackupPeople;
		[System.Runtime.CompilerServices.AccessedThroughProperty("sbBackupPeople")]
		private DevComponents.DotNetBar.Controls.SwitchButton _sbBackupPeople;
		[System.Runtime.CompilerServices.AccessedThroughProperty("lblBackupEmail")]
		private Label _lblBackupEmail;
		[System.Runtime.CompilerServices.AccessedThroughProperty("sbBackupEmail")]
		private DevComponents.DotNetBar.Controls.SwitchButton _sbBackupEmail;
		[System.Runtime.CompilerServices.AccessedThroughProperty("lblBackupAccount")]
		private Label _lblBackupAccount;
		[System.Runtime.CompilerServices.AccessedThroughProperty("sbBackupAccount")]
		private DevComponents.DotNetBar.Controls.SwitchButton _sbBackupAccount;
		[System.Runtime.CompilerServices.AccessedThroughProperty("lblTitle")]
		private Label _lblTitle;
		[System.Runtime.CompilerServices.AccessedThroughProperty("PictureBox1")]
		private PictureBox _PictureBox1;

		internal virtual DevComponents.DotNetBar.ButtonX btxBack { get { return _btxBack; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { EventHandler eventHandler = btxBack_Click; if (_btxBack != null) _btxBack.Click -= eventHandler; _btxBack = value; if (_btxBack != null) _btxBack.Click += eventHandler; } }
		internal virtual DevComponents.DotNetBar.ButtonX btxBackupMail { get { return _btxBackupMail; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { EventHandler eventHandler = btxBackupMail_Click; if (_btxBackupMail != null) _btxBackupMail.Click -= eventHandler; _btxBackupMail = value; if (_btxBackupMail != null) _btxBackupMail.Click += eventHandler; } }
		internal virtual DevComponents.DotNetBar.ButtonX btxRestoreMail { get { return _btxRestoreMail; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { EventHandler eventHandler = btxRestoreMail_Click; if (_btxRestoreMail != null) _btxRestoreMail.Click -= eventHandler; _btxRestoreMail = value; if (_btxRestoreMail != null) _btxRestoreMail.Click += eventHandler; } }
		internal virtual FolderBrowserDialog FolderBrowserDialog1 { get { return _FolderBrowserDialog1; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _FolderBrowserDialog1 = value; } }
		internal virtual GroupBox grbBackupMail { get { return _grbBackupMail; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _grbBackupMail = value; } }
		internal virtual Label lblBackupStatus { get { return _lblBackupStatus; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _lblBackupStatus = value; } }
		internal virtual ProgressBar ProgressBar1 { get { return _ProgressBar1; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _ProgressBar1 = value; } }
		internal virtual Label lblBackupPeople { get { return _lblBackupPeople; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _lblBackupPeople = value; } }
		internal virtual DevComponents.DotNetBar.Controls.SwitchButton sbBackupPeople { get { return _sbBackupPeople; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { EventHandler eventHandler = sbBackupPeople_ValueChanged; if (_sbBackupPeople != null) _sbBackupPeople.ValueChanged -= eventHandler; _sbBackupPeople = value; if (_sbBackupPeople != null) _sbBackupPeople.ValueChanged += eventHandler; } }
		internal virtual Label lblBackupEmail { get { return _lblBackupEmail; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _lblBackupEmail = value; } }
		internal virtual DevComponents.DotNetBar.Controls.SwitchButton sbBackupEmail { get { return _sbBackupEmail; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { EventHandler eventHandler = sbBackupEmail_ValueChanged; if (_sbBackupEmail != null) _sbBackupEmail.ValueChanged -= eventHandler; _sbBackupEmail = value; if (_sbBackupEmail != null) _sbBackupEmail.ValueChanged += eventHandler; } }
		internal virtual Label lblBackupAccount { get { return _lblBackupAccount; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _lblBackupAccount = value; } }
		internal virtual DevComponents.DotNetBar.Controls.SwitchButton sbBackupAccount { get { return _sbBackupAccount; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { EventHandler eventHandler = sbBackupAccount_ValueChanged; if (_sbBackupAccount != null) _sbBackupAccount.ValueChanged -= eventHandler; _sbBackupAccount = value; if (_sbBackupAccount != null) _sbBackupAccount.ValueChanged += eventHandler; } }
		internal virtual Label lblTitle { get { return _lblTitle; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _lblTitle = value; } }
		internal virtual PictureBox PictureBox1 { get { return _PictureBox1; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set { _PictureBox1 = value; } }
	}
}
