/*
 * Turns lists of channelInfo into C++ source for a scaling DLL, compiles it with the Visual C++
 * command-line tools, and checks the result. buildWgcioDlls drives the work location by location.
 * Write_spreadsheetCppFiles writes custom.cpp and custom.h by emitting GetSwitchInfo and then
 * calling Write_input and Write_output. buildDll then writes and runs build.bat. The two files
 * must be written together, because the generated GetSwitchInfo uses NumberOfSwitches and
 * NumberOfOutSwitches, which only the header defines. Errors are shown in message boxes and
 * returned as false, and each later step runs only after the earlier one succeeded.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using System.Diagnostics;
using static Keystone.KeystoneUtils;

namespace Keystone
{
    /// <summary>
    /// Every member is static and the constructor does nothing, so calls share no state.
    /// </summary>
    class wgcioBuilder
    {

        public wgcioBuilder()
        {
        }
        

        /// <summary>
        /// Emits ScaleIn1 into custom.cpp, and SwitchNames with NumberOfSwitches into custom.h. In
        /// the generated code, each channel's Switch entry picks a mode. Mode 1 uses the stored
        /// SwitchValues entry alone. Mode 2 adds that entry to the live source value. Any other
        /// value copies the live value into SwitchValues and passes it on. The result is stored in
        /// scaled_data at the channel's index.
        /// </summary>
        private static void Write_input(StreamWriter custom_cpp, StreamWriter custom_h, List<channelInfo> inputInfo, bool useXrefin)
        {
            custom_h.WriteLine("char SwitchNames[][132] = {");
            custom_cpp.WriteLine("extern \"C\" __declspec(dllexport) unsigned long ScaleIn1(double time, unsigned char * rpdata1, unsigned char * rcdata1, unsigned char * scaled_data1)");
            custom_cpp.WriteLine("{");
            //RPDATA
            custom_cpp.WriteLine("   float * rpdata;");
            // The byte pointers are recast to float pointers, so every offset written below counts
            // floats, not bytes.
            custom_cpp.WriteLine("   rpdata = (float *)rpdata1;");
            //RCDATA
            custom_cpp.WriteLine("   float * rcdata;");
            custom_cpp.WriteLine("   rcdata = (float *)rcdata1;");
            //PLDATA
            custom_cpp.WriteLine("   float * scaled_data;");
            custom_cpp.WriteLine("   scaled_data = (float *)scaled_data1;");
            //Variables
            custom_cpp.WriteLine("   float TEMP1=0.0;");
            custom_cpp.WriteLine("   float TEMP2=0.0;");
            custom_cpp.WriteLine("   float TEMP3=0.0;");
            custom_cpp.WriteLine("   float TEMP4=0.0;");
            custom_cpp.WriteLine("   float TEMP5=0.0;");
            custom_cpp.WriteLine("   float TEMP6=0.0;");
            custom_cpp.WriteLine("   float TEMP7=0.0;");
            custom_cpp.WriteLine("   float TEMP8=0.0;");
            custom_cpp.WriteLine("   float TEMP9=0.0;");

            // With no channels, a single DUMMY name keeps the table from being empty, while
            // NumberOfSwitches is still written as 0.
            if (inputInfo.Count == 0)
            {
                custom_h.Write("         \"DUMMY\"");
                custom_h.WriteLine("};");
            }
            else
            {
                //Loop through and write header info and function info
                for (int i = 0; i < inputInfo.Count; i++)
                {
                    custom_h.Write("         \"{0}\"", inputInfo[i].description);
                    // Every name but the last ends with a comma, and the last closes the
                    // initializer; channels named A and B give "A", then "B"};.
                    if (i != inputInfo.Count - 1)
                        custom_h.WriteLine(",");
                    else
                        custom_h.WriteLine("};");
                    custom_cpp.WriteLine("");
                    custom_cpp.WriteLine("//Input for {0}.{1}", inputInfo[i].cat, inputInfo[i].block);
                    custom_cpp.WriteLine("if (Switch[ {0} ] == 1) ", inputInfo[i].index);
                    custom_cpp.WriteLine("   TEMP1 = SwitchValues[ {0} ];", inputInfo[i].index);
                    custom_cpp.WriteLine("else if (Switch[ {0} ] == 2) ", inputInfo[i].index);
                    //Disregarding the complexities of actually coding this correctly in C# we just have to make sure the written output code works, if
                    //we're using XREFIN2 we need to link that instead of the RCDATA value. 
                    if (inputInfo[i].mdlVar == "")
                    {
                        // The live value is the channel's mdlVar expression when it has one;
                        // otherwise it is read at xrefLocation from rpdata when useXrefin is set,
                        // or from rcdata if not. Example: index 3, xrefLocation 17, useXrefin
                        // false and Switch[3] equal to 2 give TEMP1 = SwitchValues[3] +
                        // rcdata[17], which is stored in scaled_data[3].
                        if (useXrefin)
                        {
                            custom_cpp.WriteLine("   TEMP1 = SwitchValues[ {0} ] + (float)(*(rpdata + {1}));", inputInfo[i].index, inputInfo[i].xrefLocation);
                            // The else and its opening brace are emitted inside each source case,
                            // and the single closing brace after the branches ends whichever one
                            // was written.
                            custom_cpp.WriteLine("else");
                            custom_cpp.WriteLine("{");
                            custom_cpp.WriteLine("   SwitchValues[ {0} ] = (float)(*(rpdata + {1}));", inputInfo[i].index, inputInfo[i].xrefLocation);
                            custom_cpp.WriteLine("   TEMP1 = (float)(*(rpdata + {0}));", inputInfo[i].xrefLocation);
                        }
                        else
                        {
                            custom_cpp.WriteLine("   TEMP1 = SwitchValues[ {0} ] + (float)(*(rcdata + {1}));", inputInfo[i].index, inputInfo[i].xrefLocation);
                            custom_cpp.WriteLine("else");
                            custom_cpp.WriteLine("{");
                            custom_cpp.WriteLine("   SwitchValues[ {0} ] = (float)(*(rcdata + {1}));", inputInfo[i].index, inputInfo[i].xrefLocation);
                            custom_cpp.WriteLine("   TEMP1 = (float)(*(rcdata + {0}));", inputInfo[i].xrefLocation);
                        }

                    }
                    else
                    {
                        // The mdlVar text is copied into the C++ as it stands, so it has to be a
                        // valid expression there.
                        custom_cpp.WriteLine("   TEMP1 = SwitchValues[ {0} ] + (float)({1});", inputInfo[i].index, inputInfo[i].mdlVar);
                        custom_cpp.WriteLine("else");
                        custom_cpp.WriteLine("{");
                        custom_cpp.WriteLine("   SwitchValues[ {0} ] = (float)({1});", inputInfo[i].index, inputInfo[i].mdlVar);
                        custom_cpp.WriteLine("   TEMP1 = (float)({0});", inputInfo[i].mdlVar);
                    }
                    custom_cpp.WriteLine("}");
                    //Finaly write out the TEMP1 value into the pldata we're passed inside the loop to keep it properly scoped.
                    custom_cpp.WriteLine("*(scaled_data + {0}) = TEMP1;", inputInfo[i].index);
                }
            }
            // Written in every case, the empty one included, because GetSwitchInfo sizes its
            // arrays from it.
            custom_h.WriteLine("long NumberOfSwitches =  {0} ;", inputInfo.Count);
            custom_cpp.WriteLine("return 0;");
            custom_cpp.WriteLine("}");
        }

        /// <summary>
        /// Emits ScaleOut, and OutSwitchNames with NumberOfOutSwitches. Unlike the input side, each
        /// channel reads rcdata at its index and writes scaled_data at its xrefLocation. The
        /// OutSwitch modes mirror the input ones: 1 replaces the value, 2 adds the stored
        /// OutSwitchValues entry, and any other value records TEMP1 and passes it through.
        /// </summary>
        private static void Write_output(StreamWriter custom_cpp, StreamWriter custom_h, List<channelInfo> outputInfo)
        {
            //File heading stuff
            custom_h.WriteLine("char OutSwitchNames[][132] = {");
            custom_cpp.WriteLine("extern \"C\" __declspec(dllexport) unsigned long ScaleOut(double time, unsigned char * rcdata1, unsigned char * scaled_data1)");
            custom_cpp.WriteLine("{");
            //RCDATA
            custom_cpp.WriteLine("   float * rcdata;");
            custom_cpp.WriteLine("   rcdata = (float *)rcdata1;");
            //SCALED_DATA
            custom_cpp.WriteLine("   float * scaled_data;");
            custom_cpp.WriteLine("   scaled_data = (float *)scaled_data1;");
            //VARIABLES
            custom_cpp.WriteLine("   float TEMP1=0.0;");
            custom_cpp.WriteLine("   float TEMP2=0.0;");
            custom_cpp.WriteLine("   float TEMP3=0.0;");
            custom_cpp.WriteLine("   float TEMP4=0.0;");
            custom_cpp.WriteLine("   float TEMP5=0.0;");
            custom_cpp.WriteLine("   float TEMP6=0.0;");
            custom_cpp.WriteLine("   float TEMP7=0.0;");
            custom_cpp.WriteLine("   float TEMP8=0.0;");
            custom_cpp.WriteLine("   float TEMP9=0.0;");

            if (outputInfo.Count == 0)
            {
                // As on the input side, one DUMMY name is written while the count stays 0.
                custom_h.Write("         \"DUMMY\"");
                custom_h.WriteLine("};");
            }
            else
            {
                //Looup through and write header info and function info.
                for (int i = 0; i < outputInfo.Count; i++)
                {
                    custom_h.Write("         \"{0}\"", outputInfo[i].description);
                    if (i != outputInfo.Count - 1)
                        custom_h.WriteLine(",");
                    else
                        custom_h.WriteLine("};");
                    custom_cpp.WriteLine("");
                    custom_cpp.WriteLine("//Output for {0}.{1}", outputInfo[i].cat, outputInfo[i].block);
                    // Example: index 2 and xrefLocation 40 read rcdata[2]; with OutSwitch[2] equal
                    // to 2, the output OutSwitchValues[2] + rcdata[2] is stored at
                    // scaled_data[40].
                    custom_cpp.WriteLine("TEMP1 = *(rcdata + {0});", outputInfo[i].index);
                    custom_cpp.WriteLine("if (OutSwitch[ {0} ] == 1)", outputInfo[i].index);
                    custom_cpp.WriteLine("   *(scaled_data + {0}) = OutSwitchValues[{1}];", outputInfo[i].xrefLocation, outputInfo[i].index);
                    custom_cpp.WriteLine("else if (OutSwitch[ {0} ] == 2)", outputInfo[i].index);
                    custom_cpp.WriteLine("   *(scaled_data + {0}) = OutSwitchValues[{1}] + TEMP1;", outputInfo[i].xrefLocation, outputInfo[i].index);
                    custom_cpp.WriteLine("else");
                    custom_cpp.WriteLine("{");
                    custom_cpp.WriteLine("OutSwitchValues[ {0} ] = TEMP1;", outputInfo[i].index);
                    custom_cpp.WriteLine("*(scaled_data + {0}) = TEMP1;", outputInfo[i].xrefLocation);
                    custom_cpp.WriteLine("}");
                }
            }

            custom_h.WriteLine("long NumberOfOutSwitches =  {0} ;", outputInfo.Count);
            custom_cpp.WriteLine("return 0;");
            custom_cpp.WriteLine("}");

        }


        /// <summary>
        /// Writes two text files into the location, each listing one cat.block line per channel. If
        /// either file can't be opened, a message box is shown and no lines are written; the method
        /// returns nothing, so its caller's result does not change.
        /// </summary>
        private static void Write_predictedTabs(string wgc_ioPath, List<channelInfo> inputInfo, List<channelInfo> outputInfo)
        {
            StreamWriter inputs = null;
            StreamWriter outputs;
            try
            {
                inputs = new StreamWriter(string.Format(@"{0}\predicted inputs.txt", wgc_ioPath));
                outputs = new StreamWriter(string.Format(@"{0}\predicted outputs.txt", wgc_ioPath));
            }
            catch
            {
                // Only the first writer can be open here, since a failure on the second leaves
                // outputs unassigned.
                inputs?.Close();
                MessageBox.Show(string.Format("Couldn't create the tab info tabs in {0} ", wgc_ioPath));
                return;
            }
            foreach (channelInfo curInfo in inputInfo)
            {
                outputs.WriteLine("{0}.{1}", curInfo.cat, curInfo.block);
            }
            foreach (channelInfo curInfo in outputInfo)
            {
                inputs.WriteLine("{0}.{1}", curInfo.cat, curInfo.block);
            }
            inputs.Flush();
            inputs.Close();

            outputs.Flush();
            outputs.Close();
        }

        /// <summary>
        /// Writes custom.cpp and custom.h for one location. GetSwitchInfo is emitted first, and the
        /// input and output sections follow. Returns false, after a message box, when the files
        /// can't be created.
        /// </summary>
        private static bool Write_spreadsheetCppFiles(string wgc_ioPath, List<channelInfo> inputInfo, List<channelInfo> outputInfo, bool useXrefin)
        {
            StreamWriter custom_cpp = null;
            StreamWriter custom_h;
            try
            {
                // Creates the folder before the writers open files in it. If this step fails,
                // nothing is written and the caller is told after the message box.
                Directory.CreateDirectory(wgc_ioPath);
                custom_cpp = new StreamWriter(string.Format(@"{0}\custom.cpp", wgc_ioPath));
                custom_h = new StreamWriter(string.Format(@"{0}\custom.h", wgc_ioPath));
            }
            catch
            {
                // Only custom_cpp can already be open when either creation fails, so it alone is
                // closed.
                custom_cpp?.Close();
                MessageBox.Show(string.Format("Couldn't create the wgc_io files for {0} ", wgc_ioPath));
                return false;
            }

            //Write the stuff at the beginning of the cpp file.
            custom_cpp.WriteLine("#include \"custom.h\"");
            custom_cpp.WriteLine("#include \"math.h\"");
            custom_cpp.WriteLine("");
            // These are prototypes for the two scaling functions that Write_input and Write_output
            // append later.
            custom_cpp.WriteLine("extern \"C\" __declspec(dllexport) unsigned long ScaleIn1(double time, unsigned char * rpdata1, unsigned char * rcdata, unsigned char * scaled_data1);");
            custom_cpp.WriteLine("extern \"C\" __declspec(dllexport) unsigned long ScaleOut(double time, unsigned char * rcdata1, unsigned char * scaled_data1);");
            custom_cpp.WriteLine("");
            // GetSwitchInfo fills these globals and ScaleIn1 and ScaleOut read them, so the DLL's
            // GetSwitchInfo has to run before either scaling function.
            custom_cpp.WriteLine("long *Switch;");
            custom_cpp.WriteLine("float *SwitchValues;");
            custom_cpp.WriteLine("long *OutSwitch;");
            custom_cpp.WriteLine("float *OutSwitchValues;");
            custom_cpp.WriteLine("");
            // The generated function allocates and zeroes the switch arrays, hands back their
            // pointers, the name tables and the counts through its arguments, and returns the
            // input count.
            custom_cpp.WriteLine("extern \"C\" __declspec(dllexport) unsigned long GetSwitchInfo(long ** SW, float ** SWVAL, char ** SNames, long * num_switches, long ** OSW, float **OSWVAL, char ** OSNames, long * num_out_switches)");
            custom_cpp.WriteLine("{");
            custom_cpp.WriteLine("   int i;");
            custom_cpp.WriteLine("   Switch = new long[NumberOfSwitches];");
            custom_cpp.WriteLine("   SwitchValues = new float[NumberOfSwitches];");
            // With no outputs, NumberOfOutSwitches is 0, so one-element arrays are allocated
            // instead; the zeroing loop then never runs and num_out_switches receives 0.
            if (outputInfo.Count > 0)
            {
                custom_cpp.WriteLine("   OutSwitch = new long[NumberOfOutSwitches];");
                custom_cpp.WriteLine("   OutSwitchValues = new float[NumberOfOutSwitches];");
            }
            else
            {
                custom_cpp.WriteLine("   OutSwitch = new long[1];");
                custom_cpp.WriteLine("   OutSwitchValues = new float[1];");
            }
            custom_cpp.WriteLine("   for(i=0; i<NumberOfSwitches; i++)");
            custom_cpp.WriteLine("   {");
            custom_cpp.WriteLine("      *(Switch + i) = 0;");
            custom_cpp.WriteLine("      *(SwitchValues + i) = 0.0;");
            custom_cpp.WriteLine("   }");
            custom_cpp.WriteLine("   for(i=0; i<NumberOfOutSwitches; i++)");
            custom_cpp.WriteLine("   {");
            custom_cpp.WriteLine("       *(OutSwitch + i) = 0;");
            custom_cpp.WriteLine("       *(OutSwitchValues + i) = 0.0;");
            custom_cpp.WriteLine("   }");
            custom_cpp.WriteLine("   *SW = Switch;");
            custom_cpp.WriteLine("   *SWVAL = SwitchValues;");
            custom_cpp.WriteLine("   *SNames = (char *)SwitchNames;");
            custom_cpp.WriteLine("   *num_switches = NumberOfSwitches;");
            custom_cpp.WriteLine("   *OSW = OutSwitch;");
            custom_cpp.WriteLine("   *OSWVAL = OutSwitchValues;");
            custom_cpp.WriteLine("   *OSNames = (char *)OutSwitchNames;");
            custom_cpp.WriteLine("   *num_out_switches = NumberOfOutSwitches;");
            custom_cpp.WriteLine("   return NumberOfSwitches;");
            custom_cpp.WriteLine("}");
            custom_cpp.WriteLine("   ");

            // Both helpers append to the same two writers, so this order fixes the layout: input
            // table and ScaleIn1 first, then output table and ScaleOut.
            Write_input(custom_cpp, custom_h, inputInfo, useXrefin);
            Write_output(custom_cpp, custom_h, outputInfo);

            // custom.cpp is closed before returning, so its last write time is final when buildDll
            // compares the DLL against it.
            custom_cpp.Flush();
            custom_cpp.Close();

            custom_h.Flush();
            custom_h.Close();

            return true;
            }

        /// <summary>
        /// Builds one DLL per location in wgc_ioLocation_C, pairing each with the lists at the same
        /// position in inputInfoList and outputInfoList. It then builds the model location, but
        /// only when wgc_ioLocation_M is not empty. It stops and returns false at the first location
        /// whose files can't be written or whose build fails.
        /// </summary>
        public static bool buildWgcioDlls(List<string> wgc_ioLocation_C, string wgc_ioLocation_M, List<channelInfo> inputInfoAlphabetical, 
                                          List<channelInfo> outputInfoAlphabetical, List< List<channelInfo>> inputInfoList, 
                                          List<List<channelInfo>> outputInfoList, bool useXrefin)
        {
            // index pairs each location with the lists at the same position, so inputInfoList and
            // outputInfoList need at least as many entries as wgc_ioLocation_C, or the indexing
            // throws.
            int index = 0;
            foreach (string wgcioLoc in wgc_ioLocation_C)
            {
                // A failure to create the files stops here, so an older DLL isn't built on and
                // passed by the timestamp check.
                if (!Write_spreadsheetCppFiles(wgcioLoc, inputInfoList[index], outputInfoList[index], useXrefin ))
                    return false;
                if (!buildDll(wgc_ioLocation_C[index]))
                    return false;
                index++;
            }
            if (!wgc_ioLocation_M.Equals(""))
            {
                // The model location is always built with useXrefin false, so its inputs without
                // an mdlVar read from rcdata.
                if (!Write_spreadsheetCppFiles(wgc_ioLocation_M, inputInfoAlphabetical, outputInfoAlphabetical, false))
                    return false;
                if (!buildDll(wgc_ioLocation_M))
                    return false;
                // Runs only after the model DLL has built; if these files can't be written, the
                // method still returns true.
                Write_predictedTabs(wgc_ioLocation_M, inputInfoAlphabetical, outputInfoAlphabetical);
            }
            return true;
        }

        private static bool buildDll(string wgc_ioPath)
        {
            // Stays empty when only MSDevDir is set; build.bat then skips the vsvars32 call and
            // runs cl.exe and link.exe with the environment as it is.
            string environmentCompilerToolsPath = "";
            //First find what environment variables are available, stop as soon as we have one of them.
            //The name of this environmnet variable is different depending on the version of visual studio this all came from,
            //I don't know if there's a simple way to standardize it across multiple OEM's
            if (Environment.GetEnvironmentVariable("VS140COMNTOOLS") != null)
            {
                // The variables are checked from newest to oldest and the first one set wins.
                // vsvars32.bat is appended with no separator, so the value is expected to end with
                // one.
                environmentCompilerToolsPath = Environment.GetEnvironmentVariable("VS140COMNTOOLS");
            }
            else if (Environment.GetEnvironmentVariable("VS120COMNTOOLS") != null)
            {
                environmentCompilerToolsPath = Environment.GetEnvironmentVariable("VS120COMNTOOLS");
            }
            else if (Environment.GetEnvironmentVariable("VS110COMNTOOLS") != null)
            {
                environmentCompilerToolsPath = Environment.GetEnvironmentVariable("VS110COMNTOOLS");
            }
            else if (Environment.GetEnvironmentVariable("VS100COMNTOOLS") != null)
            {
                environmentCompilerToolsPath = Environment.GetEnvironmentVariable("VS100COMNTOOLS");
            }
            else if (Environment.GetEnvironmentVariable("VS90COMNTOOLS") != null)
            {
                environmentCompilerToolsPath = Environment.GetEnvironmentVariable("VS90COMNTOOLS");
            }
            else if (Environment.GetEnvironmentVariable("MSDevDir") == null)
            {
                MessageBox.Show("Must install either Visual C++ 6.0 or Visual Studio 2008/2010/2012/2013/2015 to run this utility!");
                return false;
            }

            //Create the directory and build.bat file.
            StreamWriter batFile = null;
            try
            {
                batFile = new StreamWriter(string.Format(@"{0}\build.bat", wgc_ioPath));
                // The old debug symbol file is removed before the build, and the debug folder is
                // created because the compiler and linker write their outputs there.
                if (File.Exists(string.Format(@"{0}\debug\wgc_io.pdb", wgc_ioPath)))
                    File.Delete(string.Format(@"{0}\debug\wgc_io.pdb", wgc_ioPath));
                Directory.CreateDirectory(string.Format(@"{0}\debug", wgc_ioPath));


            }
            catch (Exception e)
            {
                // If the writer opened but the delete or the folder creation failed, closing it
                // releases build.bat.
                batFile?.Close();
                MessageBox.Show(e.Message);
                return false;
            }

            DateTime cppWriteTime;
            try
            {
                if (environmentCompilerToolsPath != "")
                    batFile.WriteLine(string.Format(@"call ""{0}vsvars32.bat""", environmentCompilerToolsPath));
                // Compiler output is appended to error.txt in the location, the file that the
                // failure message points to.
                batFile.WriteLine(@"cl.exe custom.cpp /MTd /W0 /Gm /Zi /Od /D ""WIN32"" /D ""_DEBUG"" /D ""_WINDOWS"" /D ""_AFXDLL"" /FoDebug\custom.obj /c >>error.txt");
                batFile.WriteLine(@"link.exe /out:debug\wgc_io.dll /nologo /debug /subsystem:windows /dll /incremental:no  /machine:I386 debug\custom.obj");
                batFile.Flush();
                batFile.Close();
            }
            catch (Exception e)
            {
                MessageBox.Show("Error writing building.bat. " + e.Message);
                return false;
            }

            using (Process compiler = new Process())
            {
                // With the location as working folder, custom.cpp, Debug and error.txt resolve
                // there. WaitForExit blocks until the build ends, and the exit code is not read.
                compiler.StartInfo.FileName = string.Format(@"{0}\build.bat", wgc_ioPath);
                compiler.StartInfo.WorkingDirectory = wgc_ioPath;
                compiler.Start();
                compiler.WaitForExit();
            }

            // Success is judged only by timestamps: the DLL must not be older than custom.cpp. A
            // DLL left from an earlier run is older than the newly written source and fails. A
            // missing DLL reports a time earlier than any real write, so it fails too.
            cppWriteTime = File.GetLastWriteTime(string.Format(@"{0}\custom.cpp", wgc_ioPath));
            if (DateTime.Compare(File.GetLastWriteTime(string.Format(@"{0}\debug\wgc_io.dll", wgc_ioPath)), cppWriteTime) < 0)
            {
                MessageBox.Show(string.Format("wgc_io.dll for {0} was not built properly. Refer to the controls wgc_io\\error.txt file for details", wgc_ioPath));
                return false;
            }
            return true;
        }
    }

}
