using System.Reflection;
using System.Resources;

namespace App
{
    /// <summary>The program's name, from its assembly, and the backup screen's settings.</summary>
    public static class AppInfo
    {
        private static Assembly Program => Assembly.GetEntryAssembly();

        public static string Title => Program?.GetCustomAttribute<AssemblyTitleAttribute>()?.Title;
        public static string TOOL_NAME => Program?.GetCustomAttribute<AssemblyProductAttribute>()?.Product;
        public static string strSystemName => Title;

        public static bool blBackupAccount;
        public static bool blBackupEmail;
        public static bool blBackupPeople;
        public static string strLastBackupPath;
    }

    /// <summary>
    /// Stand-in for the screens' hidden strings: each id gives a placeholder made from the id
    /// itself, not the hidden text.
    /// </summary>
    public static class ResourceStrings
    {
        public static string GetString(int id) => "ResourceStrings." + id;
    }

    internal static class MyProject
    {
        internal static class Resources
        {
            private static readonly ResourceManager Manager = new ResourceManager("App.Resources", typeof(MyProject).Assembly);

            internal static string ReadForWinStore => Manager.GetString(nameof(ReadForWinStore));
            internal static string TextReinstallAllApps => Manager.GetString(nameof(TextReinstallAllApps));
        }
    }

    /// <summary>What the screens call to close themselves: the program's main window.</summary>
    public interface IStoreRegionService
    {
        void CancelTweakI();
        void CancelBackupMail();
        void CancelTouchScreenSettings();
        void CancelRepair();
    }

    public static class Services
    {
        public static class BackupModule
        {
            /// <summary>Handed in by the program when it starts.</summary>
            public static IStoreRegionService StoreRegionService { get; set; }
        }
    }
}
