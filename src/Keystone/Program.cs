/*
 * Starts the application either as a window or, when a switch is given on the command line, as a
 * batch run with no message loop. A first argument of -wgcio takes a symbol location and a list of
 * files and passes them to FormKeystone.cmdLineProcessor. A first argument of -gapgap takes option
 * flags mixed with file names and passes them to FormKeystone.cmdLineGAPGAP. The exit code is -1
 * for an unknown switch or too few arguments, and 0 otherwise.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace Keystone
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static int Main(string[] args)
        {
            if (args.Length > 0)    //if there are command line switches
            {
                // Both the en dash and the hyphen spelling are accepted. The argument is
                // lowercased before comparing, so -WGCIO also matches.
                String wgcio = "–wgcio";
                String wgcio2 = "-wgcio";
                if ((wgcio.CompareTo(args[0].ToLower()) == 0) || (wgcio2.CompareTo(args[0].ToLower()) == 0))
                {
                    // The switch, a symbol location and at least one file are needed, so fewer
                    // than three arguments fail with -1.
                    if (args.Length < 3)
                    {
                        MessageBox.Show("Not enough command line parameters", "IP Configuration Error");
                        return -1;
                    }


                    // Everything after the symbol location is a file. For example, -wgcio C:\sym
                    // a.txt b.txt gives symbol location C:\sym and files a.txt and b.txt.
                    String symbolloc = args[1];
                    List<String> fileList = new List<String>();
                    for (int i = 2; i < args.Length; i++)
                    {
                        fileList.Add(args[i]);

                    }

                    // The form is created but never shown. Its processor runs directly, and the
                    // exit code is 0 whatever that processor does.
                    FormKeystone fKeystone = new FormKeystone();
                    fKeystone.cmdLineProcessor(fileList, null, symbolloc);
                    return 0;
                }
                String gapgap = "–gapgap";
                String gapgap2 = "-gapgap";
                if ((gapgap.CompareTo(args[0].ToLower()) == 0) || (gapgap2.CompareTo(args[0].ToLower()) == 0))
                {
                    // Look for extra options
                    bool addNoModel = false;
                    bool noDefault = false;
                    bool isGap3 = false;
                    bool isExtModel = false;
                    List<string> templateList = new List<string>();
                    FormKeystone fKeystone = new FormKeystone();

                    List<String> fileList = new List<String>();
                    // Flags may sit anywhere after the switch and are matched case-insensitively.
                    // Every other argument is a file and gets an empty template entry, so the two
                    // lists stay the same length.
                    for (int i = 1; i < args.Length; i++)
                    {
                        if (args[i].ToLower().CompareTo("-nodefault") == 0)
                        {
                            noDefault = true;
                        }
                        else if (args[i].ToLower().CompareTo("-nomodel") == 0)
                        {
                            addNoModel = true;
                        }
                        else if (args[i].ToLower().CompareTo("-gap3") == 0)
                        {
                            isGap3 = true;
                        }
                        else if (args[i].ToLower().CompareTo("-externalmodel") == 0)
                        {
                            // -externalmodel also sets the same flag as -nomodel.
                            addNoModel = true;
                            isExtModel = true;
                        }
                        else
                        {
                            fileList.Add(args[i]);
                            templateList.Add("");
                        }
                    }
                    fKeystone.cmdLineGAPGAP(fileList, templateList, addNoModel, noDefault, isGap3, isExtModel);
                    return 0;
                }
                MessageBox.Show(String.Format("{0} is not a supported command line switch",args[0]),"IP Configuration Error");
                return -1;
            }
            else
            {
                // With no arguments the normal window runs. These two settings must be applied
                // before the first window is created.
                Application.EnableVisualStyles();
                Application.SetCompatibleTextRenderingDefault(false);
                Application.Run(new FormKeystone());
            }
            
            return 0;
        }
    }
}
