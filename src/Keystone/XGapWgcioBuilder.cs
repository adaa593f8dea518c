/*
 * Generates the C++ source of a DLL that scales input and output channels through switches, and
 * builds it with the Visual C++ command-line tools. Write_spreadsheetCppFiles splits the channels
 * into inputs and outputs, keeping their order, and writes custom.cpp with the switch storage and
 * GetSwitchInfo. It then has Write_input and Write_output append the ScaleIn1 and ScaleOut
 * functions while they write the matching name tables and counts into custom.h. A channel's
 * position in its list is its switch index in the generated code. buildDll runs after the files
 * exist, writing and running build.bat in the same folder and judging success by file times.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;

namespace Keystone
{
    /// <summary>
    /// All methods are static and share nothing but the files under the folder passed to them.
    /// </summary>
    class XGapWgcioBuilder
    {
        /// <summary>
        /// Writes the SwitchNames initializer and NumberOfSwitches into custom.h and the ScaleIn1
        /// function into custom.cpp, one block per input channel. Each channel's
        /// description.description becomes one 132-character name row.
        /// </summary>
        private static void Write_input(System.IO.StreamWriter custom_cpp, System.IO.StreamWriter custom_h, List<XGAPBuilder.channelInfo> inputInfo)
        {
            custom_h.WriteLine("char SwitchNames[][132] = {");
            custom_cpp.WriteLine("extern \"C\" __declspec(dllexport) unsigned long ScaleIn1(double time, unsigned char * rpdata1, unsigned char * rcdata1, unsigned char * scaled_data1)");
            custom_cpp.WriteLine("{");
            custom_cpp.WriteLine("   float * rpdata;");	/* Data pointers get aligned on a 4 byte boundary, so we can cast to floats */
            custom_cpp.WriteLine("   rpdata = (float *)rpdata1;");
            custom_cpp.WriteLine("   float * rcdata;");
            custom_cpp.WriteLine("   rcdata = (float *)rcdata1;");
            custom_cpp.WriteLine("   float * scaled_data;");
            custom_cpp.WriteLine("   scaled_data = (float *)scaled_data1;");
            custom_cpp.WriteLine("   float TEMP1=0.0;");
            custom_cpp.WriteLine("   float TEMP2=0.0;");
            custom_cpp.WriteLine("   float TEMP3=0.0;");
            custom_cpp.WriteLine("   float TEMP4=0.0;");
            custom_cpp.WriteLine("   float TEMP5=0.0;");
            custom_cpp.WriteLine("   float TEMP6=0.0;");
            custom_cpp.WriteLine("   float TEMP7=0.0;");
            custom_cpp.WriteLine("   float TEMP8=0.0;");
            custom_cpp.WriteLine("   float TEMP9=0.0;");



            // With no inputs the name array still gets one "DUMMY" row so the initializer is not
            // empty, while NumberOfSwitches is written as 0.
            if (inputInfo.Count == 0) //Write out a dummy input so that the compiler doesn't write sucky code.
            {
                custom_h.Write("         \"DUMMY\"");
                custom_h.WriteLine("};");
            }
            else
            {
                for (int x = 0; x < inputInfo.Count; x++)
                {
                    custom_h.Write("         \"{0}\"", inputInfo[x].description.description);

                    // Rows are separated by commas and the last one closes the initializer, so the
                    // header holds one row per channel for any count above zero.
                    if (x != inputInfo.Count - 1)
                    {
                        custom_h.WriteLine(",");
                    }
                    else
                    {
                        custom_h.WriteLine("};");
                    }

                    custom_cpp.WriteLine("");
                    custom_cpp.WriteLine("//Input for {0}", inputInfo[x].cat_block);
                    // Generated logic for input x: switch 1 replaces the value with
                    // SwitchValues[x], and switch 2 adds SwitchValues[x] to the live value as an
                    // offset. Any other switch value passes the live value through and stores it
                    // in SwitchValues[x], so that slot holds the last live value until the switch
                    // changes.
                    custom_cpp.WriteLine("if (Switch[ {0} ] == 1) ", x); //first check status of the switch
                    custom_cpp.WriteLine("   TEMP1 = SwitchValues[ {0} ];", x);
                    custom_cpp.WriteLine("else if (Switch[ {0} ] == 2) ", x);
                    // The live value is the mdlVar expression, written verbatim into the C code,
                    // when mdlVar is non-empty. Otherwise it is element xrefIndex of rcdata when
                    // useTieback is set, else of rpdata. With x = 3, xrefIndex = 12 and no
                    // tieback, switch 2 gives TEMP1 = SwitchValues[ 3 ] + (float)(*(rpdata + 12)).
                    if (inputInfo[x].mdlVar == "") //if there is no model variable, index into the filter input buffer
                    {
                        if (inputInfo[x].useTieback)
                        {
                            custom_cpp.WriteLine("   TEMP1 = SwitchValues[ {0} ] + (float)(*(rcdata + {1}));", x, inputInfo[x].xrefIndex);
                            // Each branch writes the opening { of the else block, and the shared }
                            // written after the branches closes it, so both must stay in step.
                            custom_cpp.WriteLine("else");
                            custom_cpp.WriteLine("{");
                            custom_cpp.WriteLine("   SwitchValues[ {0} ] = (float)(*(rcdata + {1}));", x, inputInfo[x].xrefIndex);
                            custom_cpp.WriteLine("   TEMP1 = (float)(*(rcdata + {0}));", inputInfo[x].xrefIndex);
                        }
                        else
                        {
                            custom_cpp.WriteLine("   TEMP1 = SwitchValues[ {0} ] + (float)(*(rpdata + {1}));", x, inputInfo[x].xrefIndex);
                            custom_cpp.WriteLine("else");
                            custom_cpp.WriteLine("{");
                            custom_cpp.WriteLine("   SwitchValues[ {0} ] = (float)(*(rpdata + {1}));", x, inputInfo[x].xrefIndex);
                            custom_cpp.WriteLine("   TEMP1 = (float)(*(rpdata + {0}));", inputInfo[x].xrefIndex);
                        }
                    }
                    else  //index into the model variable.
                    {
                        custom_cpp.WriteLine("   TEMP1 = SwitchValues[ {0} ] + (float)({1});", x, inputInfo[x].mdlVar);
                        custom_cpp.WriteLine("else");
                        custom_cpp.WriteLine("{");
                        custom_cpp.WriteLine("   SwitchValues[ {0} ] = (float)({1});", x, inputInfo[x].mdlVar);
                        custom_cpp.WriteLine("   TEMP1 = (float)({0});", inputInfo[x].mdlVar);
                    }
                    custom_cpp.WriteLine("}");
                    // The result goes to slot x of scaled_data, the channel's list position, not
                    // to its xrefIndex.
                    custom_cpp.WriteLine("*(scaled_data + {0}) = TEMP1;", x);
                }
            }

            // GetSwitchInfo's allocations and zeroing loop use this count.
            custom_h.WriteLine("long NumberOfSwitches =  {0} ;", inputInfo.Count);
            custom_cpp.WriteLine("return 0;");
            custom_cpp.WriteLine("}");
        }

        /// <summary>
        /// Writes OutSwitchNames and NumberOfOutSwitches into custom.h and the ScaleOut function
        /// into custom.cpp. Unlike the inputs, output x reads slot x of rcdata and writes slot
        /// xrefIndex of scaled_data: for x = 0 and xrefIndex = 5 the code reads rcdata + 0 and
        /// writes scaled_data + 5.
        /// </summary>
        private static void Write_output(System.IO.StreamWriter custom_cpp, System.IO.StreamWriter custom_h, List<XGAPBuilder.channelInfo> outputInfo)
        {
            custom_h.WriteLine("char OutSwitchNames[][132] = {");
            custom_cpp.WriteLine("extern \"C\" __declspec(dllexport) unsigned long ScaleOut(double time, unsigned char * rcdata1, unsigned char * scaled_data1)");
            custom_cpp.WriteLine("{");
            custom_cpp.WriteLine("   float * rcdata;");
            custom_cpp.WriteLine("   rcdata = (float *)rcdata1;");
            custom_cpp.WriteLine("   float * scaled_data;");
            custom_cpp.WriteLine("   scaled_data = (float *)scaled_data1;");
            custom_cpp.WriteLine("   float TEMP1=0.0;");
            custom_cpp.WriteLine("   float TEMP2=0.0;");
            custom_cpp.WriteLine("   float TEMP3=0.0;");
            custom_cpp.WriteLine("   float TEMP4=0.0;");
            custom_cpp.WriteLine("   float TEMP5=0.0;");
            custom_cpp.WriteLine("   float TEMP6=0.0;");
            custom_cpp.WriteLine("   float TEMP7=0.0;");
            custom_cpp.WriteLine("   float TEMP8=0.0;");
            custom_cpp.WriteLine("   float TEMP9=0.0;");




            if (outputInfo.Count == 0) //Just write out a dummy so that the compiler doesn't write really inefficient runtime code.
            {
                custom_h.Write("         \"DUMMY\"");
                custom_h.WriteLine("};");
            }
            else
            {
                for (int x = 0; x < outputInfo.Count; x++)
                {

                    custom_h.Write("         \"{0}\"", outputInfo[x].description.description);

                    if (x != outputInfo.Count - 1)
                    {
                        custom_h.WriteLine(",");
                    }
                    else
                    {
                        custom_h.WriteLine("};");
                    }

                    custom_cpp.WriteLine("");
                    custom_cpp.WriteLine("//Output for {0}", outputInfo[x].cat_block);
                    // Switch handling mirrors the inputs: 1 forces OutSwitchValues[x], 2 adds it
                    // to the filter output, and any other value passes the output through and
                    // stores it in OutSwitchValues[x].
                    custom_cpp.WriteLine("TEMP1 = *(rcdata + {0});", x); //there are no outputs besides the filter output
                    custom_cpp.WriteLine("if (OutSwitch[ {0} ] == 1)", x); //first see if the switch is on
                    custom_cpp.WriteLine("   *(scaled_data + {0}) = OutSwitchValues[{1}];", outputInfo[x].xrefIndex, x);
                    custom_cpp.WriteLine("else if (OutSwitch[ {0} ] == 2)", x);
                    custom_cpp.WriteLine("   *(scaled_data + {0}) = OutSwitchValues[{1}] + TEMP1;", outputInfo[x].xrefIndex, x);
                    custom_cpp.WriteLine("else");
                    custom_cpp.WriteLine("{");
                    custom_cpp.WriteLine("OutSwitchValues[ {0} ] = TEMP1;", x);
                    custom_cpp.WriteLine("*(scaled_data + {0}) = TEMP1;", outputInfo[x].xrefIndex);
                    custom_cpp.WriteLine("}");
                }
            }

            // When this is 0, GetSwitchInfo's zeroing loop over NumberOfOutSwitches runs no times,
            // so its one-element dummy arrays are not zeroed.
            custom_h.WriteLine("long NumberOfOutSwitches =  {0} ;", outputInfo.Count);
            custom_cpp.WriteLine("return 0;");
            custom_cpp.WriteLine("}");
        }

        /// <summary>
        /// Writes one cat_block per line into two text files under wgc_ioPath, replacing any
        /// existing ones. If either file cannot be created, a message is shown, the first writer is
        /// closed when it exists, and nothing is written.
        /// </summary>
        private static void Write_predictedTabs(string wgc_ioPath, List<XGAPBuilder.channelInfo> inputInfo, List<XGAPBuilder.channelInfo> outputInfo)
        {
            System.IO.StreamWriter predictedIn = null, predictedOut;  //.txt files with the predicted labels for the .csv output dump file.
            try
            {
                predictedIn = new System.IO.StreamWriter(String.Format("{0}\\{1}", wgc_ioPath, "predicted inputs.txt"));
                predictedOut = new System.IO.StreamWriter(String.Format("{0}\\{1}", wgc_ioPath, "predicted outputs.txt"));
            }
            catch
            {
                predictedIn?.Close();
                System.Windows.Forms.MessageBox.Show(String.Format("Couldn't create the tab info tabs in {0} ", wgc_ioPath));
                return;
            }

            foreach (XGAPBuilder.channelInfo ci in inputInfo)
            {
                predictedOut.WriteLine(ci.cat_block);
            }

            foreach (XGAPBuilder.channelInfo ci in outputInfo)
            {
                predictedIn.WriteLine(ci.cat_block);
            }

            predictedIn.Flush();  //finished making these file now.
            predictedIn.Close();
            predictedOut.Flush();
            predictedOut.Close();

        }
        /// <summary>
        /// Creates wgc_ioPath when missing and overwrites custom.cpp and custom.h there. If either
        /// file cannot be created, a message is shown and no code is generated.
        /// </summary>
        public static void Write_spreadsheetCppFiles(string wgc_ioPath, List<XGAPBuilder.channelInfo> cInfo)  //start writing out the custom files.
        {
            List<XGAPBuilder.channelInfo> inputInfo = new List<XGAPBuilder.channelInfo>();  //input channels that are in the .tab file.
            List<XGAPBuilder.channelInfo> outputInfo = new List<XGAPBuilder.channelInfo>();//output channels that are in the .tab file.

            foreach (XGAPBuilder.channelInfo ch in cInfo)
            {
                if (ch.isInput)
                    inputInfo.Add(ch);
                else
                    outputInfo.Add(ch);
            }

            System.IO.StreamWriter customC = null, customH;
            try
            {
                System.IO.Directory.CreateDirectory(wgc_ioPath);
                customC = new System.IO.StreamWriter(String.Format("{0}\\{1}", wgc_ioPath, "custom.cpp")); //C code for input and output scaling/filtering
                customH = new System.IO.StreamWriter(String.Format("{0}\\{1}", wgc_ioPath, "custom.h"));  //function prototypes, switch names... compiled in custom whereas the custom.cpp is used for run time.
            }
            catch
            {
                // Closes custom.cpp when only custom.h failed, so its file handle is not left
                // open.
                customC?.Close();
                System.Windows.Forms.MessageBox.Show(String.Format("Couldn't create the wgc_io files for {0} ", wgc_ioPath));
                return;
            }
            customC.WriteLine("#include \"custom.h\"");
            customC.WriteLine("#include \"math.h\"");
            customC.WriteLine("");
            customC.WriteLine("extern \"C\" __declspec(dllexport) unsigned long ScaleIn1(double time, unsigned char * rpdata1, unsigned char * rcdata, unsigned char * scaled_data1);");
            customC.WriteLine("extern \"C\" __declspec(dllexport) unsigned long ScaleOut(double time, unsigned char * rcdata1, unsigned char * scaled_data1);");
            customC.WriteLine("");

            // GetSwitchInfo points these globals at heap arrays and ScaleIn1 and ScaleOut read
            // through them, so GetSwitchInfo must be called before either scaling function.
            customC.WriteLine("long *Switch;");              //switches array to hold the switch value.  
            customC.WriteLine("float *SwitchValues;");       //fixed switch values that can be written to.
            customC.WriteLine("long *OutSwitch;");
            customC.WriteLine("float *OutSwitchValues;");
            customC.WriteLine("");



            // The generated GetSwitchInfo allocates the switch arrays, zeroes them, hands their
            // addresses and the name tables out through the pointer parameters, and returns the
            // input switch count.
            customC.WriteLine("extern \"C\" __declspec(dllexport) unsigned long GetSwitchInfo(long ** SW, float ** SWVAL, char ** SNames, long * num_switches, long ** OSW, float **OSWVAL, char ** OSNames, long * num_out_switches)");
            customC.WriteLine("{");
            customC.WriteLine("   int i;");
            customC.WriteLine("   Switch = new long[NumberOfSwitches];");
            customC.WriteLine("   SwitchValues = new float[NumberOfSwitches];");
            if (outputInfo.Count > 0)
            {
                customC.WriteLine("   OutSwitch = new long[NumberOfOutSwitches];");
                customC.WriteLine("   OutSwitchValues = new float[NumberOfOutSwitches];");
            }
            else //provide a dummy location to point to.
            {
                customC.WriteLine("   OutSwitch = new long[1];");
                customC.WriteLine("   OutSwitchValues = new float[1];");
            }

            customC.WriteLine("   for(i=0; i<NumberOfSwitches; i++)");
            customC.WriteLine("   {");
            customC.WriteLine("      *(Switch + i) = 0;");
            customC.WriteLine("      *(SwitchValues + i) = 0.0;");
            customC.WriteLine("   }");

            customC.WriteLine("   for(i=0; i<NumberOfOutSwitches; i++)");
            customC.WriteLine("   {");
            customC.WriteLine("       *(OutSwitch + i) = 0;");
            customC.WriteLine("       *(OutSwitchValues + i) = 0.0;");
            customC.WriteLine("   }");

            customC.WriteLine("   *SW = Switch;");
            customC.WriteLine("   *SWVAL = SwitchValues;");
            customC.WriteLine("   *SNames = (char *)SwitchNames;");
            customC.WriteLine("   *num_switches = NumberOfSwitches;");
            customC.WriteLine("   *OSW = OutSwitch;");
            customC.WriteLine("   *OSWVAL = OutSwitchValues;");
            customC.WriteLine("   *OSNames = (char *)OutSwitchNames;");
            customC.WriteLine("   *num_out_switches = NumberOfOutSwitches;");
            customC.WriteLine("   return NumberOfSwitches;");
            customC.WriteLine("}");
            customC.WriteLine("   ");

            // Called after GetSwitchInfo is written, so ScaleIn1 and ScaleOut follow it in
            // custom.cpp, ScaleIn1 first; custom.h gets the input names and count before the
            // output ones.
            Write_input(customC, customH, inputInfo);
            Write_output(customC, customH, outputInfo);

            customC.Flush();  //finish writing these custom files
            customC.Close();
            customH.Flush();
            customH.Close();

        }

        /// <summary>
        /// Writes build.bat into wgc_ioPath, runs it there and waits for it, returning true only
        /// when debug\wgc_io.dll is at least as new as custom.cpp. custom.cpp must already exist in
        /// that folder.
        /// </summary>
        public static bool buildDll(string wgc_ioPath)
        {
            string vcLocation = ""; //Make this work for vc++ 2008, vc++ 2010, and vc++ 6!

            // When MSDevDir is set, the environment is taken as ready and no vsvars32.bat call is
            // written. Otherwise the first of VS120COMNTOOLS, VS110COMNTOOLS, VS100COMNTOOLS and
            // VS90COMNTOOLS that is set, in that order, gives the tools folder.
            if (Environment.GetEnvironmentVariable("MSDevDir") == null)
            {
                if (Environment.GetEnvironmentVariable("VS120COMNTOOLS") != null)
                {
                    vcLocation = Environment.GetEnvironmentVariable("VS120COMNTOOLS");
                }
                else if (Environment.GetEnvironmentVariable("VS110COMNTOOLS") != null)
                {
                    vcLocation = Environment.GetEnvironmentVariable("VS110COMNTOOLS");
                }
                else if (Environment.GetEnvironmentVariable("VS100COMNTOOLS") != null)
                {
                    vcLocation = Environment.GetEnvironmentVariable("VS100COMNTOOLS");
                }
                else if (Environment.GetEnvironmentVariable("VS90COMNTOOLS") != null)
                {
                    vcLocation = Environment.GetEnvironmentVariable("VS90COMNTOOLS");
                }
                else
                {
                    System.Windows.Forms.MessageBox.Show("Must install either Visual C++ 6.0 or Visual Studio 2008/2010/2012/2013 to run this utility!");
                    return false;
                }
            }

            System.IO.StreamWriter build = null;
            try
            {

                build = new System.IO.StreamWriter(String.Format("{0}\\build.bat", wgc_ioPath));
                // A leftover wgc_io.pdb is deleted before the build, and the debug folder is
                // created because cl and link write into it.
                if (System.IO.File.Exists(String.Format("{0}\\debug\\wgc_io.pdb", wgc_ioPath)))
                {
                    System.IO.File.Delete(String.Format("{0}\\debug\\wgc_io.pdb", wgc_ioPath));
                }
                System.IO.Directory.CreateDirectory(String.Format("{0}\\debug", wgc_ioPath));
            }
            catch (System.Exception ex)
            {
                build?.Close();
                System.Windows.Forms.MessageBox.Show(ex.Message);
                return false;
            }

            if (vcLocation != "")
            {
                // The folder is joined to vsvars32.bat with no separator, so the variable's value
                // must end in a backslash.
                build.WriteLine(String.Format("call \"{0}vsvars32.bat\"", vcLocation));
            }
            // Compiler messages are appended to error.txt in wgc_ioPath, the working directory set
            // below; link output is not redirected.
            build.WriteLine("cl.exe custom.cpp /MTd /W0 /Gm /Zi /Od /D \"WIN32\" /D \"_DEBUG\" /D \"_WINDOWS\" /D \"_AFXDLL\" /FoDebug\\custom.obj /c >>error.txt");   //requires vcvars32.bat to be called 
            build.WriteLine("link.exe /out:debug\\wgc_io.dll /nologo /debug /subsystem:windows /dll /incremental:no  /machine:I386 debug\\custom.obj");
            build.Flush();
            build.Close();

            using (System.Diagnostics.Process compiler = new System.Diagnostics.Process())
            {
                compiler.StartInfo.FileName = String.Format("{0}\\build.bat", wgc_ioPath);
                compiler.StartInfo.WorkingDirectory = wgc_ioPath;

                // Blocks the caller until build.bat exits; its exit code is not read, and the file
                // times below decide success.
                compiler.Start();
                compiler.WaitForExit();
            }


            //check that the custom.cpp modified time is greater than the wgc_io.dll time.
            DateTime customTime;
            DateTime dllTime;

            // If wgc_io.dll does not exist, GetLastWriteTime returns a fixed earliest time instead
            // of throwing, so the comparison fails and false is returned.
            customTime = File.GetLastWriteTime(String.Format("{0}\\custom.cpp", wgc_ioPath));
            dllTime = File.GetLastWriteTime(String.Format("{0}\\debug\\wgc_io.dll", wgc_ioPath));

            if (DateTime.Compare(dllTime, customTime) < 0)  //wgc_io.dll older than custom.cpp then build didn't work
            {
                System.Windows.Forms.MessageBox.Show(String.Format("wgc_io.dll for {0} was not built properly. Refer to the controls wgc_io\\error.txt file for details", wgc_ioPath));   //build wasn't successful, show error message and bail.
                return false;
            }

            return true;
        }

      }
}
