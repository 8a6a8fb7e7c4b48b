/*
 * Starts the desktop client from its command line, shows a loading window, loads the user settings
 * and then opens exactly one window or action chosen by the first matching switch in a fixed
 * order. Each branch gets the same Settings instance, which the dialogs receive by reference and
 * may change. Each dialog's UserShown event calls HideLoading, which closes the shared loading
 * window once the dialog is up. A single PDF argument with no switch either opens the print dialog
 * or sends the file at once, depending on the settings. Unhandled dispatcher exceptions show a
 * message and end the process with code 999.
 */
using Telvolia.SeltaVia.Hybrid.Common.Wcr;
using Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions;
using Telvolia.SeltaVia.Hybrid.Printer.Core.Localization;
using Telvolia.SeltaVia.Hybrid.Printer.Core.Model;
using Telvolia.SeltaVia.Hybrid.Printer.Core.Services;
using Telvolia.SeltaVia.Hybrid.Printer.Wpf;
using log4net;
using log4net.Config;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Threading;
using System.Windows;
using System.Windows.Threading;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Telvolia.SeltaVia.Hybrid.Printer.Plugin
{
    /// <summary>
    /// Static entry class; all state lives in static fields that Run sets up before any branch uses
    /// them.
    /// </summary>
    sealed class Main
    {
        /// <summary>
        /// Built on first use, which is the UpdateService.Upgrade call early in Run, so the upgrade
        /// runs before any window or settings load.
        /// </summary>
        static Lazy<UpdateService> _update_service = new Lazy<UpdateService>();

        /// <summary>
        /// Passes IntPtr.Zero as the class name so that only the window caption is matched; used to
        /// find an already running watcher window.
        /// </summary>
        [DllImport("user32.dll", EntryPoint = "FindWindow", CharSet = CharSet.Auto, SetLastError = true)]
        private static extern IntPtr FindWindowByCaption(IntPtr zero, string lpWindowName);

        [DllImport("user32.dll", EntryPoint = "FindWindow", CharSet = CharSet.Auto, SetLastError = true)]
        private static extern IntPtr FindWindow(string lpClassName, string lpWindowName);

        [DllImport("user32.dll", EntryPoint = "ShowWindow", CharSet = CharSet.Auto, SetLastError = true)]
        private static extern bool ShowWindow(IntPtr hwnd, int nCmdShow);

        private static TelvoliaService TelvoliaService
        {
            get
            {
                return TelvoliaService.Instance;
            }
        }

        /// <summary>
        /// Logger for this class; it only writes once XmlConfigurator.Configure has run at the
        /// start of Run.
        /// </summary>
        private static ILog _logger = LogManager.GetLogger(typeof(Main));
        private static UpdateService UpdateService
        {
            get
            {
                return _update_service.Value;
            }
        }

        private static WcrService WcrService
        {
            get
            {
                return WcrService.Instance;
            }
        }

        /// <summary>
        /// Created and shown in Run before any branch, so HideLoading can rely on it being set.
        /// </summary>
        private static LoadingWindow _loadingWindow;

        /// <summary>
        /// WPF windows require an STA thread. The Application object is created but Run is not
        /// called here; each dialog's ShowDialog pumps its own message loop.
        /// </summary>
        [STAThread]
        public static void Run(string[] args)
        {
            // Reads the log4net configuration first so that every later step, including license
            // registration, can log.
            XmlConfigurator.Configure();
            // licensing
            _logger.Debug("licensing syncfusion 25.1");
#pragma warning disable CA1416
            Syncfusion.Licensing.SyncfusionLicenseProvider.RegisterLicense("YOUR-SYNCFUSION-LICENSE-KEY");
#pragma warning restore CA1416
            // end licensing
            var app = new Application();
            // Catches only exceptions raised on the WPF dispatcher thread; exceptions thrown
            // directly in Run outside a try block are not routed here.
            app.DispatcherUnhandledException += HandleUnhandledException;
            // Without this, closing the loading window (the first window shown) could end the
            // application before the real dialog opens.
            app.ShutdownMode = ShutdownMode.OnExplicitShutdown;

            UpdateService.Upgrade();

            // A fresh GUID per start is stored as the log4net "Thread" property, so all log lines
            // from one invocation can be grouped.
            var uuid = Guid.NewGuid().ToString();
            log4net.LogicalThreadContext.Properties["Thread"] = uuid;
            _loadingWindow = new LoadingWindow();
            _loadingWindow.Show();
            _logger.Debug("Start");

            Settings s = null;
            try
            {
                // Loads the stored settings. If loading throws, the error is logged as fatal and a
                // default Settings object is used, so startup continues with defaults.
                s = SettingsService.Load(string.Empty);
            }
            catch (Exception ex)
            {
                // SetProjectError and ClearProjectError keep the Visual Basic runtime error state
                // in step with the caught exception.
                ProjectData.SetProjectError(ex);
                _logger.Fatal("Exception while loading settings", ex);
                s = new Settings();
                ProjectData.ClearProjectError();
            }

            // The /SENDTO switch is removed from args so that the later argument counts see only
            // the file. For example, ["/SENDTO", "a.pdf"] becomes ["a.pdf"] and reaches the
            // single-file branch, with DeleteSource set to false. Every other start sets
            // DeleteSource to true.
            if (args.Length > 0 && args.Contains("/SENDTO"))
            {
                var newargs = args.ToList();
                newargs.Remove("/SENDTO");
                args = newargs.ToArray();
                s.DeleteSource = false;
            }
            else
            {
                s.DeleteSource = true;
            }

            // Unlike the other switches, /CONFIG is matched case-insensitively and as a substring
            // of any argument, so "/config" or "/CONFIG:x" also open the configuration dialog. The
            // other switches need an exact, case-sensitive argument.
            if (args.Length > 0 && args.Where((arg) => arg.ToUpper().Contains("/CONFIG")).Any())
            {
                try
                {
                    _logger.Debug("Loading configuration dialog");
                    var dlg = new ConfigurationDialog();
                    dlg.UserShown += HideLoading;
                    dlg.SetSettings(ref s);
                    dlg.ShowDialog();
                    dlg.Close();
                    return;
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception config dialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            // The switches are tested in this fixed order and each branch returns, so the first
            // match wins. For example, ["/SMS", "/DROP"] opens only the SMS dialog.
            if (args.Length > 0 && args.Contains("/SMS"))
            {
                try
                {
                    _logger.Debug("Loading sms dialog");
                    var dlg = new SmsDialog();
                    dlg.UserShown += HideLoading;
                    dlg.SetSettings(ref s);
                    dlg.ShowDialog();
                    dlg.Close();
                    return;
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception sms dialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            if (args.Length > 0 && args.Contains("/DROP"))
            {
                try
                {
                    _logger.Debug("Loading drag dialog");
                    var dlg = new DragFileWindow();
                    dlg.UserShown += HideLoading;
                    dlg.ShowDialog();
                    dlg.Close();
                    return;
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception sms dialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            // Stores credentials given as the second and third arguments, then saves the settings
            // and exits without showing a dialog. For example, ["/SETCREDCC", "user", "pw"] sets
            // the username to "user" and the password to "pw". Any exception here ends the run
            // without a log entry or message.
            if (args.Length > 0 && args.Contains("/SETCREDCC"))
            {
                try
                {
                    s.Authentication.Username = args[1];
                    s.Authentication.Password = args[2];
                    SettingsService.Save(s);
                    return;
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            if (args.Length > 0 && args.Contains("/ADJOB"))
            {
                try
                {
                    _logger.Debug("Loading advertising dialog");
                    var dlg = new AdvertisingJobForm();
                    dlg.UserShown += HideLoading;
                    dlg.SetSettings(s);
                    dlg.ShowDialog();
                    dlg.Close();
                    return;
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception adjob dialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            if (args.Length > 0 && args.Contains("/DELIVERY"))
            {
                try
                {
                    _logger.Debug("Loading delivery post dialog");
                    var dlg = new DeliveryPostWindow();
                    dlg.UserShown += HideLoading;
                    dlg.SetSettings(s);
                    dlg.ShowDialog();
                    dlg.Close();
                    return;
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception adjob dialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            if (args.Length > 0 && args.Contains("/DELIVERYCREATE"))
            {
                try
                {
                    _logger.Debug("Loading create delivery post dialog");
                    var dlg = new DeliveryPostCreateWindow();
                    dlg.UserShown += HideLoading;
                    dlg.ShowDialog();
                    dlg.Close();
                    return;
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception adjob dialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            // Allows only one watcher window. If a top-level window with the watcher caption
            // already exists, it is brought up and this run ends without opening a second one.
            if (args.Length > 0 && args.Contains("/WATCHER"))
            {
                try
                {
                    var hwnd = FindWindowByCaption(IntPtr.Zero, "TELVOLIA post - Stapelversand");
                    if (!hwnd.Equals(IntPtr.Zero))
                    {
                        try
                        {
                            // The value 1 is SW_SHOWNORMAL in the Win32 API, which restores and
                            // shows the window found by caption.
                            ShowWindow(hwnd, 1);
                        }
                        catch (Exception ex)
                        {
                            ProjectData.SetProjectError(ex);
                            Interaction.MsgBox("TELVOLIA post - Stapelversand wurde bereits gestartet!",
                                MsgBoxStyle.Critical, "TELVOLIA post - Stapelversand");
                            ProjectData.ClearProjectError();
                        }

                        return;
                    }

                    _logger.Debug("Loading watcher dialog");
                    var dlg = new WatcherWindow();
                    dlg.UserShown += HideLoading;
                    dlg.SetSettings(ref s);
                    // /AUTO is checked only inside the /WATCHER branch, where it switches the
                    // watcher to automatic start.
                    if (args.Contains("/AUTO"))
                    {
                        dlg.SetAutoStart = true;
                    }

                    dlg.ShowDialog();
                    dlg.Close();
                    return;
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception watcher dialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            if (args.Length > 0 && args.Contains("/SAFETRANSFER"))
            {
                try
                {
                    _logger.Debug("Loading safe transfer dialog");
                    // With exactly two arguments, for example ["/SAFETRANSFER", "x"], only the
                    // loading window is closed and no dialog opens. Any other count opens the safe
                    // transfer window.
                    if (args.Length == 2)
                    {
                        HideLoading();
                        return;
                    }

                    var dlg = new SafeTransferWindow();
                    dlg.UserShown += HideLoading;
                    dlg.SetSettings(ref s);
                    dlg.ShowDialog();
                    dlg.Close();
                    return;
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception watcher dialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }

            // /EASY expects the PDF path as the second argument, so ["/EASY", "b.PDF"] uses
            // "b.PDF". The extension check lowercases the path first, so it is case-insensitive.
            if (args.Length > 0 && args.Contains("/EASY"))
            {
                _logger.Debug("Processing simple dialog");
                var file = args[1];
                if (!file.ToLower().EndsWith(".pdf"))
                {
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NoPdfParameter), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    return;
                }
                if (!File.Exists(file))
                {
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.FileNotExist), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    return;
                }

                // The current Windows username is written into the settings before the dialog
                // receives them.
                s.Username = Tools.GetWindowsUsername();
                try
                {
                    _logger.Debug("Loading simple print dialog");
                    var dlg = new SimpleDialog();
                    dlg.UserShown += HideLoading;
                    dlg.SetSettings(ref s);
                    dlg.SetFile(file);
                    dlg.ShowDialog();
                    dlg.Close();
                }
                catch (Exception ex)
                {
                    _logger.Fatal("Exception simple printdialog", ex);
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    ProjectData.ClearProjectError();
                    return;
                }
            }
            else if (args.Length == 1)
            {
                // Reached only when no switch matched and exactly one argument remains, which can
                // include a start that had /SENDTO removed earlier. The argument must be an
                // existing file ending in .pdf.
                var file = args[0];
                if (!file.ToLower().EndsWith(".pdf"))
                {
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NoPdfParameter), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    return;
                }
                if (!File.Exists(file))
                {
                    Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.FileNotExist), MsgBoxStyle.Critical,
                        "TELVOLIA post - BriefManager");
                    return;
                }

                try
                {
                    _logger.Info("Try reading wcr tag from pdf");
                    // Recognition results from the PDF bytes are applied to the settings by
                    // reference. A failure is only logged, so the file is still processed with the
                    // settings as they were.
                    Tools.HandleWcrResult(WcrService.Recognize(File.ReadAllBytes(file)), ref s);
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    _logger.Error("Exception while recognizing wcr", ex);
                    ProjectData.ClearProjectError();
                }

                try
                {
                    _logger.Info("Try reading wcr tag from xml file");
                    // A sidecar file named after the full path plus ".xml" is also read: for
                    // "a.pdf" this is "a.pdf.xml". Its result is applied after the PDF result, so
                    // it can overwrite values set from the PDF.
                    if (File.Exists(file + ".xml"))
                    {
                        string xml = File.ReadAllText(file + ".xml");
                        Tools.HandleWcrResult(WcrService.Recognize(xml), ref s);
                    }
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    _logger.Error("Exception while recognizing wcr from xml", ex);
                    ProjectData.ClearProjectError();
                }

                // The username is set after WCR handling, so a username from a recognized tag does
                // not survive.
                s.Username = Tools.GetWindowsUsername();
                // ShowSettings, possibly changed by the WCR results above, decides between opening
                // the print dialog and sending the file straight away.
                if (s.ShowSettings)
                {
                    try
                    {
                        _logger.Debug("Loading print dialog");
                        var dlg = new PrintDialog();
                        dlg.UserShown += HideLoading;
                        dlg.SetSettings(ref s);
                        dlg.SetFile(file);
                        dlg.ShowDialog();
                        dlg.Close();
                    }
                    catch (Exception ex)
                    {
                        _logger.Fatal("Exception printdialog", ex);
                        ProjectData.SetProjectError(ex);
                        Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                            "TELVOLIA post - BriefManager");
                        ProjectData.ClearProjectError();
                        return;
                    }
                }
                else
                {
                    // There is no dialog whose UserShown event would close the loading window, so
                    // it is closed here before any signature window or message appears.
                    HideLoading();
                    // A signature is requested only when signing is active and no image is stored
                    // yet. ShowDialog returns a nullable bool, and only an explicit false cancels
                    // the send with a message.
                    if (s.Signature.Active && string.IsNullOrWhiteSpace(s.Signature.SignatureImage))
                    {
                        var win = new GetSignatureWindow
                        {
                            WindowStartupLocation = WindowStartupLocation.CenterScreen
                        };
                        win.Init(ref s, file);
                        if (win.ShowDialog() == false)
                        {
                            Interaction.MsgBox(
                                "Für den Versand dieses Dokumentes ist eine Unterschrift notwendig.",
                                MsgBoxStyle.Critical, "BriefManager - Senden");
                            return;
                        }
                    }
                    // Optimization replaces the file only when it returns a non-blank path;
                    // otherwise the original file is sent.
                    if (s.IsOptimizeEnabled)
                    {
                        var result = PdfService.OptimizePdf(file);
                        if (!string.IsNullOrWhiteSpace(result))
                        {
                            file = result;
                        }
                    }

                    // Sends the file in EasyPrint mode using the current settings, including the
                    // DeleteSource value chosen from /SENDTO.
                    TelvoliaService.SendJob(s, file, PrintModeEnum.EasyPrint);
                    return;
                }
            }
            else
            {
                // Covers no arguments, and two or more arguments with no recognized switch.
                Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NoValidParameter), MsgBoxStyle.Critical,
                    "TELVOLIA post - BriefManager");
            }
        }

        /// <summary>
        /// Runs from the dialogs' UserShown events. When an Application exists, the close is queued
        /// on its dispatcher with BeginInvoke, so it runs asynchronously on the UI thread.
        /// Otherwise the window is closed directly on the calling thread.
        /// </summary>
        private static void HideLoading()
        {
            if (Application.Current != null)
            {
                Dispatcher d = Application.Current.Dispatcher;
                d.BeginInvoke(new System.Action(() =>
                {
                    _loadingWindow.Close();
                }), null);
            }
            else
            {
                _loadingWindow.Close();
            }
        }

        /// <summary>
        /// Shows the generic error message, then marks the exception as handled so WPF does not
        /// rethrow it.
        /// </summary>
        private static void HandleUnhandledException(object sender, DispatcherUnhandledExceptionEventArgs e)
        {
            Interaction.MsgBox(LocalizationManager.GetString(Core.Localization.ErrorEnum.NotHandledErrorSeeLog), MsgBoxStyle.Critical,
                    "TELVOLIA post - BriefManager");
            e.Handled = true;
            // An explicit shutdown is needed because of ShutdownMode.OnExplicitShutdown. The exit
            // code 999 tells callers that the run ended through this handler.
            Application.Current.Shutdown(999);
        }
    }
}
