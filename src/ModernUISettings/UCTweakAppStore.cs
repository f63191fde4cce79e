/*
 * Backs a settings page for store-related tweaks. On load it localizes its text, hooks the balloon
 * help and fills three switches from storeTweak. OK writes the switches back to storeTweak,
 * skipping the two group-box switches while the remove switch is on, then offers to restart
 * Explorer. Restore asks first, calls SetCheckbox.TurnoffAllSwitchButton on this control and then
 * runs the OK path. Back calls StoreRegionService.CancelTweakI.
 */
using System;
using W10MPCL;

namespace ModernUISettings
{
	public partial class UCTweakAppStore
	{
		private void UCTweakAppStore_Load(object sender, EventArgs e)
		{
			LoadLanguage();
			BalloonTip1.BalloonDisplaying += ShowHelpTip.BalloonTip_BalloonDisplaying;
            
            // Each switch is filled from its own setting: remove-store from RemoveWindowsStore,
            // auto-download from DisableAutoDownload, portable-install store from
            // EnableWindowsStoreOnWTG. Setting Value here also fires
            // sbRemoveWindowsStore_ValueChanged, so the group box starts enabled or disabled to
            // match.
            sbRemoveWindowsStore.Value = storeTweak.RemoveWindowsStore;
            sbDisableAutoDownload.Value = storeTweak.DisableAutoDownload;
            sbEnableWindowsStoreOnWTG.Value = storeTweak.EnableWindowsStoreOnWTG;
        }
        
		private void LoadLanguage()
		{
            // Texts are replaced only for a non-default language; otherwise the designer texts and
            // the strings read in the constructor stay as they are.
            if (MultiLanguage.CurrentLanguage != MultiLanguage.LanguageType.Default.ToString())
            {
                MultiLanguage.SwitchButtonUpdateLangText(sbRemoveWindowsStore);
                MultiLanguage.SwitchButtonUpdateLangText(sbDisableAutoDownload);
                MultiLanguage.SwitchButtonUpdateLangText(sbEnableWindowsStoreOnWTG);

                MultiLanguage.ComponentUpdateLangText(lblRemoveWindowsStore, 1574);
                MultiLanguage.ComponentUpdateLangTextBallooTipText(lblDisableAutoDownload, BalloonTip1, 1575, 1576);
                MultiLanguage.ComponentUpdateLangTextBallooTipText(lblEnableStoreOnWTG, BalloonTip1, 1577, 1578);

                MultiLanguage.ComponentUpdateLangText(btxBack, 1558);
                MultiLanguage.ComponentUpdateLangText(btxRestore, 116);
                MultiLanguage.ComponentUpdateLangText(btxOK, 53);

                // Refreshed by ref so that btxOK_Click and btxRestore_Click show the localized
                // prompts.
                MultiLanguage.StringUpdateLangText(ref sRestartExplorer, 1579);
                MultiLanguage.StringUpdateLangText(ref sAllTurnoff, 992);
            }
		}
        
		private void sbRemoveWindowsStore_ValueChanged(object sender, EventArgs e)
		{
            // An on remove switch greys out the group box, because btxOK_Click does not save those
            // two settings in that case.
            grbWinStore.Enabled = !sbRemoveWindowsStore.Value;
        }
        
        private void btxOK_Click(object sender, EventArgs e)
		{
            storeTweak.RemoveWindowsStore = sbRemoveWindowsStore.Value;
            // While the store is being removed, DisableAutoDownload and EnableWindowsStoreOnWTG
            // keep their previously stored values.
            if (!sbRemoveWindowsStore.Value)
            {
                storeTweak.DisableAutoDownload = sbDisableAutoDownload.Value;
                storeTweak.EnableWindowsStoreOnWTG = sbEnableWindowsStoreOnWTG.Value;
            }
            // The settings are already written at this point; the answer only decides whether
            // Explorer restarts.
            if (System.Windows.Forms.MessageBox.Show(sRestartExplorer, App.AppInfo.Title, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
            {
                RefreshSettings.RestartExplorer();
            }
        }
        
        private void btxRestore_Click(object sender, EventArgs e)
		{
            // Answering No leaves both the switches and the stored settings untouched.
            if (System.Windows.Forms.MessageBox.Show(sAllTurnoff + App.ResourceStrings.GetString(5268), App.AppInfo.Title, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
            {
                SetCheckbox.TurnoffAllSwitchButton(this, false);
                // Null arguments are passed because btxOK_Click reads neither. It saves the values
                // the switches hold after the reset.
                btxOK_Click(null, null);
            }
        }
        
        private void btxBack_Click(object sender, EventArgs e)
		{
            App.Services.BackupModule.StoreRegionService.CancelTweakI();
        }
	}
}
