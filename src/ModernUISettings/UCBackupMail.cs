/*
 * Lets the user back up and restore three folder trees under a profile path that is found at load.
 * Load picks that path, disables each switch whose source folder is absent, and sets the switches
 * from App.AppInfo flags, which are stored inverted. Backup copies each switched-on, enabled
 * folder into a new time-stamped folder under a chosen directory and records that folder in
 * App.AppInfo.strLastBackupPath, which restore then offers as its starting folder. Restore copies
 * matching subfolders of a chosen folder back onto the profile path. The three switch handlers
 * enable the backup button when any switch is on and disable it when all are off.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using W10MPCL;
using Microsoft.VisualBasic;

namespace ModernUISettings
{
	public partial class UCBackupMail
	{
		/// <summary>
		/// Profile root found by GetAccountPath in Load. It is the source of every backup copy and
		/// the target of every restore copy.
		/// </summary>
		private string strBackupAccount;
		/// <summary>
		/// The message fields start with the texts set in the constructor and are replaced by
		/// ChangeLanguage when the current language is not zh_TW.
		/// </summary>
		private string strBackingUpMsg;
		private string strBackupDoneMsg;
		private string strBackupFinishedMsg;
		private string strOpenFolderMsg;
		private string strRestoreWarningMsg;
		private string strRestoringMsg;
		private string strRestoreDoneMsg;

		public UCBackupMail()
		{
			// Load is subscribed before InitializeComponent. The Designer property setters attach
			// the Click and ValueChanged handlers as InitializeComponent assigns each control.
			Load += UCBackupMail_Load;
			strBackingUpMsg = "OK!";
			strBackupDoneMsg = @":\Users\Login";
			strBackupFinishedMsg = @":\Users\Login\Service";
			strOpenFolderMsg = @":\Users\Login\Events";
			strRestoreWarningMsg = @"\AppData\Roaming\Mail";
			strRestoringMsg = "回存信件資料";
			strRestoreDoneMsg = "回存信件資料";
			InitializeComponent();
		}

		private void UCBackupMail_Load(System.Object sender, System.EventArgs e)
		{
			// Runs first so the message fields hold the current language before any handler reads
			// them.
			ChangeLanguage();

			// 還原信箱選項
			sbBackupAccount.Value = !App.AppInfo.blBackupAccount;
			// Each stored flag holds the inverse of its switch state, so a true flag shows the
			// switch off. The ValueChanged handlers store the inverse back.
			sbBackupEmail.Value = !App.AppInfo.blBackupEmail;
			sbBackupPeople.Value = !App.AppInfo.blBackupPeople;


			// An empty result means no profile folder could be found. The whole group and the
			// backup and restore buttons are then disabled, and the folder checks below are skipped.
			strBackupAccount = GetAccountPath();

			if (strBackupAccount == "")
			{
				grbBackupMail.Enabled = false;
				btxBackupMail.Enabled = false;
				btxRestoreMail.Enabled = false;
				return;
			}

			// Each switch is disabled when its source folder under the profile is missing. If all
			// three are missing, the backup button is disabled as well.
			if (!Directory.Exists(strBackupAccount + @"\AppData\Local\Comms\UnistoreDB"))
				sbBackupAccount.Enabled = false;
			if (!Directory.Exists(strBackupAccount + @"\AppData\Local\Comms\Unistore"))
				sbBackupEmail.Enabled = false;
			if (!Directory.Exists(strBackupAccount + @"\AppData\Local\People"))
				sbBackupPeople.Enabled = false;

			if (!sbBackupAccount.Enabled && !sbBackupEmail.Enabled && !sbBackupPeople.Enabled)
				btxBackupMail.Enabled = false;
		}

		private void btxBackupMail_Click(System.Object sender, System.EventArgs e)
		{
			FolderBrowserDialog1.ShowNewFolderButton = true;
			if (FolderBrowserDialog1.ShowDialog() == DialogResult.OK)
			{
				// 先讀取選擇的路徑
				try
				{
					// A trailing backslash is stripped so that a drive root such as D:\ becomes
					// D:. This gives D:\信件備份 - yyyyMMdd HHmmss rather than a doubled separator.
					string strBackupPath = FolderBrowserDialog1.SelectedPath;
					// 選取根目錄的路徑不用多加 "\"
					if (strBackupPath.EndsWith(@"\"))
						strBackupPath = strBackupPath.Remove(strBackupPath.Length - 1, 1);
					string strMyBackupPath = strBackupPath + @"\信件備份 - " + Strings.Format(DateAndTime.Now, "yyyyMMdd HHmmss");
					this.Cursor = Cursors.WaitCursor;
					ProgressBar1.Visible = true;
					lblBackupStatus.Text = strBackingUpMsg + "中...";
					// The copies run on the UI thread, so DoEvents lets the label and bar repaint
					// between steps.
					Application.DoEvents();
					// A folder is copied only if its switch is both on and enabled. All three
					// copies go into the same strMyBackupPath.
					if (sbBackupAccount.Value && sbBackupAccount.Enabled)
					{
						FileOperate.ShellCopy(strBackupAccount + @"\AppData\Local\Comms\UnistoreDB", strMyBackupPath, true, true);
					}
					// The bar steps to 20, 70 and 100 whether or not each copy ran.
					ProgressBar1.Value = 20;
					Application.DoEvents();
					if (sbBackupEmail.Value && sbBackupEmail.Enabled)
					{
						FileOperate.ShellCopy(strBackupAccount + @"\AppData\Local\Comms\Unistore", strMyBackupPath, true, true);
					}
					ProgressBar1.Value = 70;
					Application.DoEvents();
					if (sbBackupPeople.Value && sbBackupPeople.Enabled)
					{
						FileOperate.ShellCopy(strBackupAccount + @"\AppData\Local\People", strMyBackupPath, true, true);
					}
					ProgressBar1.Value = 100;
					Application.DoEvents();
					// Recorded only after every copy returns without throwing. The restore dialog
					// starts at this folder.
					App.AppInfo.strLastBackupPath = strMyBackupPath;
					this.Cursor = Cursors.Default;
					lblBackupStatus.Text = strBackupDoneMsg + "完成!";
					Application.DoEvents();
					ProgressBar1.Visible = false;

					// Answering Yes opens Explorer on the new backup folder.
					if (MessageBox.Show(strBackupFinishedMsg + "!" + Environment.NewLine + strOpenFolderMsg + "??", App.AppInfo.strSystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
						Process.Start("Explorer", @"/e," + strMyBackupPath);
				}
				catch (Exception ex)
				{
					// An exception from any copy skips the remaining copies. The cursor and bar
					// are reset, the message is shown in the status label, and strLastBackupPath
					// keeps its old value.
					this.Cursor = Cursors.Default;
					ProgressBar1.Visible = false;
					lblBackupStatus.Text = ex.Message;
				}
			}
		}

		private void btxRestoreMail_Click(System.Object sender, System.EventArgs e)
		{
			FolderBrowserDialog1.SelectedPath = App.AppInfo.strLastBackupPath;
			if (FolderBrowserDialog1.ShowDialog() == DialogResult.OK)
			{
				// The restore goes ahead unless the user answers No.
				if (MessageBox.Show(strRestoreWarningMsg, App.AppInfo.strSystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) != DialogResult.No)
				{
					this.Cursor = Cursors.WaitCursor;
					ProgressBar1.Visible = true;
					// Reset to zero because a finished backup leaves the bar at 100.
					ProgressBar1.Value = 0;
					lblBackupStatus.Text = strRestoringMsg + "中...";
					Application.DoEvents();
					string status = strRestoreDoneMsg + "完成!";
					try
					{
						// Only the direct subfolders of the chosen folder are checked.
						string[] directories = System.IO.Directory.GetDirectories(FolderBrowserDialog1.SelectedPath);
						foreach (var strAllFolder in directories)
						{
							// Names are compared lower-cased together with the leading backslash.
							// UnistoreDB, Unistore and People therefore match in any case, but a
							// name such as MyPeople does not. With all three present, the bar ends
							// at 90.
							if (strAllFolder.ToLower().EndsWith("\\unistoredb") || strAllFolder.ToLower().EndsWith("\\people") || strAllFolder.ToLower().EndsWith("\\unistore"))
							{
								// Each matching folder is copied onto the profile root
								// strBackupAccount.
								FileOperate.ShellCopy(strAllFolder, strBackupAccount, true, true);
								ProgressBar1.Value = ProgressBar1.Value + 30;
								Application.DoEvents();
							}
						}

					}
					catch (Exception ex)
					{
						status = ex.Message;
					}
					// These steps run after the try block, so the cursor is reset and the status
					// shows the error when the copy throws.
					this.Cursor = Cursors.Default;
					lblBackupStatus.Text = status;
					Application.DoEvents();
					ProgressBar1.Visible = false;
				}
			}
		}

		private void btxBack_Click(System.Object sender, System.EventArgs e)
		{
			// Leaving the page is handed to the backup module's store region service.
			App.Services.BackupModule.StoreRegionService.CancelBackupMail();
		}

		private void sbBackupAccount_ValueChanged(System.Object sender, System.EventArgs e)
		{
			// The three switch handlers share one rule. The saved flag is the inverse of the
			// switch, and the backup button is disabled only when all three switches are off.
			App.AppInfo.blBackupAccount = !sbBackupAccount.Value;
			if (sbBackupAccount.Value == false && sbBackupEmail.Value == false && sbBackupPeople.Value == false)
				btxBackupMail.Enabled = false;
			else
				btxBackupMail.Enabled = true;
		}

		private void sbBackupEmail_ValueChanged(System.Object sender, System.EventArgs e)
		{
			App.AppInfo.blBackupEmail = !sbBackupEmail.Value;
			if (sbBackupAccount.Value == false && sbBackupEmail.Value == false && sbBackupPeople.Value == false)
				btxBackupMail.Enabled = false;
			else
				btxBackupMail.Enabled = true;
		}

		private void sbBackupPeople_ValueChanged(System.Object sender, System.EventArgs e)
		{
			App.AppInfo.blBackupPeople = !sbBackupPeople.Value;
			if (sbBackupAccount.Value == false && sbBackupEmail.Value == false && sbBackupPeople.Value == false)
				btxBackupMail.Enabled = false;
			else
				btxBackupMail.Enabled = true;
		}

		private void ChangeLanguage()
		{
			// For zh_TW the designer texts and constructor strings are kept. Otherwise each label,
			// switch, button and message string is replaced from the language table by its id.
			if (MultiLanguage.CurrentLanguage != MultiLanguage.LanguageType.zh_TW.ToString())
			{
				MultiLanguage.ComponentUpdateLangText(lblTitle, 1554);
				MultiLanguage.ComponentUpdateLangText(lblBackupAccount, 1555);
				MultiLanguage.ComponentUpdateLangText(lblBackupEmail, 1556);
				MultiLanguage.ComponentUpdateLangText(lblBackupPeople, 1557);
				MultiLanguage.SwitchButtonUpdateLangText(sbBackupAccount);
				MultiLanguage.SwitchButtonUpdateLangText(sbBackupEmail);
				MultiLanguage.SwitchButtonUpdateLangText(sbBackupPeople);

				MultiLanguage.ComponentUpdateLangText(btxBack, 1558);
				MultiLanguage.ComponentUpdateLangText(btxRestoreMail, 116);
				MultiLanguage.ComponentUpdateLangText(btxBackupMail, 115);

				MultiLanguage.StringUpdateLangText(ref strBackingUpMsg, 1559);
				MultiLanguage.StringUpdateLangText(ref strBackupDoneMsg, 1560);
				MultiLanguage.StringUpdateLangText(ref strBackupFinishedMsg, 1561);
				MultiLanguage.StringUpdateLangText(ref strOpenFolderMsg, 343);
				MultiLanguage.StringUpdateLangText(ref strRestoreWarningMsg, 1562);
				MultiLanguage.StringUpdateLangText(ref strRestoringMsg, 1563);
				MultiLanguage.StringUpdateLangText(ref strRestoreDoneMsg, 1564);
			}
		}

		private string GetAccountPath()
		{
			string accountPath = "";
			try
			{
				// Takes the first subdirectory of the first subdirectory under
				// LocalApplicationData\Microsoft\Windows\WER\ReportArchive. A missing folder or an
				// empty listing throws, and the empty catch turns that into the "" result that
				// Load checks.
				accountPath = System.IO.Directory.GetDirectories(System.IO.Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + @"\Microsoft\Windows\WER\ReportArchive")[0])[0];
			}
			catch (Exception)
			{
			}
			return accountPath;
		}

	}
}
