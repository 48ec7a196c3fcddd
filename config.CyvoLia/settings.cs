using Microsoft.VisualBasic;
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.CompilerServices;

namespace config.CyvoLia
{
    // Configurations library to read and save configuration to a text file.
    // The file will look like:
    //      #This is the comment for the parameter/group
    //      Network (this is a group)
    //      data_rate : 1200
    //      data_bits : 8
    //      parity_bit : NONE
    //      stop_bits : 1
    //
    // WARNING:
    // Every parameter set must be on one line.
    // Parameters are written preceded by a tab.
    // The comment of a parameter or a set of parameters starts with a # char and then the comment after that
    // Never put more than one parameter in one line.
    //
    // GROUPS
    // A group is a kind of group than can contain several parameters. This is a way to classify the parameters and could
    // be used as a configuration setup (Kind of profile).

    /// <summary>
    /// Configuration settings library. Use the methods here to manage the configuration.
    /// It is made to read and save in text files with a very specific sintaxis.
    /// </summary>
    public class settings
    {
    public struct Parameter
    {
        public string Name;
        public string Value;
        public string Description;
    }

    /// <summary>
    /// Setup ERROR_NONE error, program done the task and no error was detected
    /// </summary>
    public const ushort ERROR_NONE = 0;

    /// <summary>
    /// Setup ERROR_FILE_DOES_NOT_EXIST error, program done the task but file does not exists. It was created
    /// </summary>
    public const ushort ERROR_FILE_DOES_NOT_EXIST = 1;

    /// <summary>
    /// Setup GROUP_MARKING text
    /// </summary>
    private const string GROUP_MARKING = "GROUP";


    // &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
    // PRIVATE VARIABLES
    // &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&

    /// <summary>
    /// Separator of comments
    /// </summary>
    private string separator_comment;

    /// <summary>
    /// Separator of parameters/
    /// </summary>
    private string separator_parameter;

    /// <summary>
    /// PRIVATE COLLECTION OF PARAMETERS READ FROM THE CONFIGURATION FILE
    /// </summary>
    private List<Parameter> configuration_list ;
    private string file_to_open;
    private int file_number;


    /// <summary>
    /// Object defined to read or write to configuration file with a specific syntax. The file must use
    /// the user-defined separators. By Default, # for comments, and : for the divider of parameter/value
    /// </summary>
    /// <param name="file_name"></param>
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
    public settings(string file_name)
    {
        separator_comment = "#";
        separator_parameter = ":";
        configuration_list = new List<Parameter>();
        file_to_open = file_name;
        // The handle number is taken once and reused by every later FileOpen. Each method closes
        // it again, so it is never held open between calls.
        file_number = FileSystem.FreeFile();


        if (!File.Exists(file_to_open))
        {
            // Creates an empty file so that a later ReadParameters finds a file to open. Close
            // releases the stream returned by File.Create.
            File.Create(file_to_open).Close();
        }

    }


    /// <summary>
    /// Object defined to read or write to configuration file with a specific syntax. Use Open to set the file.
    /// By Default, # for comments, and : for the divider of parameter/value
    /// </summary>
    public settings()
    {
        separator_comment = "#";
        separator_parameter = ":";
        configuration_list = new List<Parameter>();
    }


    /// <summary>
    /// This method will be used to parse the value of the stored parameter. It is used to extract the value and the
    /// description from the rows stored. Normally, the value will be stored after ':'
    /// </summary>
    /// <param name="text_line"></param>
    /// <returns></returns>
    private string ParseValue(string text_line)
    {
        string functionReturnValue = null;
        string temp = "";
        uint size = 0;

        temp = Strings.Trim(text_line);
        size = Convert.ToUInt32(text_line.Length);

        if (size > 0)
        {
            unchecked
            {
                uint _i = 0;
                // Scans ever longer prefixes of the raw line until the last character of the
                // prefix equals separator_parameter. Only the last character is compared, so a
                // separator only matches when it is one character long.
                while (Strings.Right(Strings.Left(text_line, (int)_i), 1) != separator_parameter)
                {
                    temp = Strings.Left(text_line, (int)_i);
                    _i = _i +1;
                    if (_i > size)
                    {
                        // A line with no separator is a group header. The GROUP_MARKING value is
                        // how SaveList later tells groups from parameters.
                        return Strings.Trim(GROUP_MARKING);
                    }
                }
                // temp now holds the text before the first separator, so the value is everything
                // after it. For example, "data_rate : 1200" has size 16 and temp "data_rate " (10
                // characters), so Right takes 16 - 11 = 5 characters, " 1200", which trims to
                // "1200".
                temp = Strings.Right(text_line, (int)(size - (temp.Length + 1)));
                functionReturnValue = Strings.Trim(temp);
            }
        }
        else
        {
            functionReturnValue = Strings.Trim(temp);
        }

        return functionReturnValue;

    }


    /// <summary>
    /// This method will be used to parse the value of the stored name of parameter. It is used to extract the name and the
    /// description from the rows stored. 
    /// </summary>
    /// <param name="text_line"></param>
    /// <returns></returns>
    private string ParseParameterName(string text_line)
    {
        string functionReturnValue = null;
        string temp = "";
        int i = 0;
        int size = 0;

        temp = Strings.Trim(text_line);
        size = text_line.Length;

        if (size == 0)
        {
            // ReadParameters never passes an empty line, so "NONE" is only seen by other callers.
            functionReturnValue = "NONE";
        }
        else
        {
            unchecked
            {
                i = 0;
                // Stops at the first separator, so a value may itself contain the separator. With
                // no separator the loop runs to i = size + 1, and temp is left as the whole line,
                // which becomes the group name.
                while (Strings.Right(Strings.Left(text_line, i), 1) != separator_parameter)
                {
                    temp = Strings.Left(text_line, i);
                    i = i +1;
                    if (i > size)
                    {
                        break;
                    }
                }
                functionReturnValue = Strings.Trim(temp);
            }
        }
        return functionReturnValue;
    }


    /// <summary>
    /// FLUSH THE FILE AND WRITES THE DATA IN MEMORY. USED TO RESTORE THE CONFIGURATION AFTER PARAMETERS ARE CHANGED
    /// </summary>
    private void SaveList()
    {
        uint _i;
        Parameter temp ;


        unchecked
        {
            _i = 0;
            // WriteGroup and WriteParameter append, so the file must be emptied with Flush before
            // this loop or every entry is duplicated.
            for (; _i < Count(); _i++)
            {
                temp.Description = configuration_list[(int)_i].Description;
                temp.Name = configuration_list[(int)_i].Name;
                temp.Value = configuration_list[(int)_i].Value;

                // Groups go through WriteGroup so that the blank lines around group headers are
                // recreated. Entries are written in list order, which keeps each parameter under
                // its group.
                if (temp.Value == GROUP_MARKING)
                {
                    WriteGroup(temp.Name,temp.Description);
                }

                if (temp.Value != GROUP_MARKING)
                {
                    WriteParameter(temp.Name, temp.Value, temp.Description);
                }
                    

            }
        }

    }


    /// <summary>
    /// Open a configuration file. The text file will be read/written in sequential mode.
    /// </summary>
    /// <param name="file_name"></param>
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
    public void Open(string file_name)
    {
        // Unlike the constructor, the name is trimmed here before use.
        file_to_open = Strings.Trim(file_name);
        file_number = FileSystem.FreeFile();

        if (!File.Exists(file_to_open))
        {
            File.Create(file_to_open).Close();
        }
    }


    /// <summary>
    /// <para>Method to erase the file in order to make a new fresh file, DANGER!!!!!!!</para>
    /// <para>You must save the file after this method.</para>
    /// </summary>
    public void Flush()
    {
        if (File.Exists(file_to_open))
        {
            // Empties the file without deleting it. Nothing happens when the file does not exist.
            File.WriteAllText(file_to_open, "");
        }
    }


    /// <summary>
    /// This method does the reading process to the configuration file (Text file with specific sintaxis)
    /// <para>The file structure must be defined by each programmer.</para>
    /// <para>#This is a sample of definition comments that any parameter could use.</para>
    /// </summary>
    /// <returns></returns>
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
    public ushort ReadParameters()
    {
        string temp;
        Parameter P;

        P.Description = "";
        P.Value = "";
        P.Name = "";


        // Uses the handle number taken in the constructor or in Open, so one of them must have set
        // file_to_open first. The parameterless constructor leaves it unset.
        FileSystem.FileOpen(file_number, Strings.Trim(file_to_open), OpenMode.Input, 
                              OpenAccess.Default, OpenShare.Default, -1);

        while (!FileSystem.EOF(file_number))
        {
            temp = FileSystem.LineInput(file_number);
            // Removes every tab in the line, including tabs inside a value, and not only the
            // leading tab that WriteParameter adds.
            temp = Strings.Replace(temp, "\t", "",1, -1, CompareMethod.Binary); //Trim blanks tabs
            temp = Strings.Trim(temp);
            if (temp != "")
            {
                // Only the first character is compared, so a comment separator longer than one
                // character never marks a comment.
                if (temp[0].ToString() == separator_comment)
                {
                    // Consecutive comment lines are joined with no separator between them and
                    // attached to the next parameter or group. Comment lines after the last entry
                    // are dropped.
                    P.Description = P.Description + Strings.Right( temp,(temp.Length - 1));
                }
                else
                {
                    P.Value = ParseValue(temp);
                    P.Name = ParseParameterName(temp);
                    // The list is never cleared here, so calling ReadParameters twice adds every
                    // entry again. Lookups by name then find the first copy.
                    configuration_list.Add(P);
                    P.Description = "";
                }
            }
        }

        FileSystem.FileClose(file_number);

        // Always returns ERROR_NONE. A failure while opening or reading throws instead.
        return ERROR_NONE;

    }


    /// <summary>
    /// Return a parameter
    /// </summary>
    /// <param name="index"></param>
    /// <returns></returns>
    public Parameter GetParameter(uint index)
    {
        return configuration_list[(int)index];
    }


    /// <summary>
    /// Return a parameter by its name
    /// </summary>
    /// <param name="parameter"></param>
    /// <returns></returns>
    public Parameter GetParameter(string parameter)
    {
        uint _i;
        Parameter temp;

        // Callers detect "not found" by these "NULL" strings, so a real parameter whose value is
        // "NULL" cannot be told apart from a missing one.
        temp.Description = "NULL";
        temp.Name = "NULL";
        temp.Value = "NULL";

        parameter = Strings.Trim(parameter);

        unchecked
        {
            _i = 0;
            for (; _i < Count(); _i++)
            {
                // Returns the first match in file order. Later entries with the same name are only
                // reachable through the group overloads.
                if (configuration_list[(int)_i].Name == parameter)
                {
                    return GetParameter(_i);
                }
            }
        }

        return temp;
    }


    /// <summary>
    /// Update the value of a parameter by its name
    /// </summary>
    /// <param name="parameter"></param>
    /// <param name="new_value"></param>
    public void UpdateParameter(string parameter, string new_value)
    {
        uint _i;
        Parameter temp;

        parameter = Strings.Trim(parameter);
        new_value = Strings.Trim(new_value);


        unchecked
        {
            _i = 0;
            for (; _i < Count(); _i++)
            {
                // Every entry with this name is changed, including same-named parameters in
                // different groups. Use the overload with a group index to change only one.
                if (configuration_list[(int)_i].Name==parameter)
                {
                    temp.Description = configuration_list[(int)_i].Description;
                    temp.Name = configuration_list[(int)_i].Name;
                    temp.Value = new_value;
                    configuration_list[(int)_i] = temp;
                }
            }
        }

        // The whole file is rewritten from memory. Hand edits made since ReadParameters are lost,
        // and comments are rewritten from the stored descriptions.
        Flush();

        SaveList();
    }

    
    /// <summary>
    /// <para>Use when different parameters with the same name is used (Parameters in different groups), also uses the index because
    /// normal array approach must me used when changes made.</para>
    /// <para>Update the value of a parameter by its name</para>
    /// </summary>
    /// <param name="parameter"></param>
    /// <param name="new_value"></param>
    public void UpdateParameter(string parameter, string new_value, string group_name,uint index)
    {
        uint _i;
        uint cnt = 0;
        Parameter temp;

        parameter = Strings.Trim(parameter);
        new_value = Strings.Trim(new_value);
        group_name = Strings.Trim(group_name);


        unchecked
        {
            _i = 0;
            for (; _i < Count(); _i++)
            {
                // Finds the index-th occurrence (zero based) of the group name. If there are fewer
                // occurrences, _i ends at Count() and the second loop does nothing.
                if (configuration_list[(int)_i].Name == group_name)
                {
                    if (cnt == index)
                    {
                        break;
                    }
                    cnt = cnt +1;
                }
            }

            // Continues from the group entry and changes only the first match. The search does not
            // stop at the next group, so a name missing from this group hits the one in a later
            // group.
            for (; _i < Count(); _i++)
            {
                if (configuration_list[(int)_i].Name == parameter)
                {
                    temp.Description = configuration_list[(int)_i].Description;
                    temp.Name = configuration_list[(int)_i].Name;
                    temp.Value = new_value;
                    configuration_list[(int)_i] = temp;
                    break;
                }
            }
        }

        // The file is rewritten even when nothing matched.
        Flush();

        SaveList();
    }


    /// <summary>
    /// Use when different paramters with the same name is used (Parameters in different groups)
    /// <para>Returns a parameter</para>
    /// </summary>
    /// <param name="parameter"></param>
    /// <returns></returns>
    public Parameter GetParameter(string parameter, string group_name, uint index)
    {
        uint _i;
        uint cnt = 0;

        Parameter temp;

        parameter = Strings.Trim(parameter);
        group_name = Strings.Trim(group_name);

        temp.Description = "NULL";
        temp.Name = "NULL";
        temp.Value = "NULL";


        parameter = Strings.Trim(parameter);
        group_name = Strings.Trim(group_name);


        unchecked
        {
            // Same group search as in the indexed UpdateParameter. Both must count occurrences the
            // same way for the index from GetGroupIndex to address the same entry.
            for (_i = 0; _i < Count(); _i++)
            {
                if (configuration_list[(int)_i].Name == group_name)
                {
                    if (cnt == index)
                    {
                        break;
                    }
                    cnt = cnt +1;
                }
            }

            // Returns the first match at or after the group entry, possibly from a later group. If
            // nothing matches, the "NULL" placeholder is returned.
            for (; _i < Count(); _i++)
            {
                if (configuration_list[(int)_i].Name == parameter)
                {
                    return configuration_list[(int)_i];
                }
            }
        }
        return temp;
    }

    /// <summary>
    /// Use when different paramters with the same name is used (Parameters in different groups)
    /// <para>Returns the group index to use in UpdateParameter</para>
    /// <para>Groups should be unique by name</para>
    /// </summary>
    /// <param name="parameter"></param>
    /// <returns></returns>
    public long GetGroupIndex(string parameter, string value , string group_name)
    {
        uint index = 0;
        long functionReturnValue = -1;

        parameter = Strings.Trim(parameter);
        value = Strings.Trim(value);
        group_name = Strings.Trim(group_name);
        
        unchecked
        {
            // Tries each group occurrence in turn and returns the first one whose parameter holds
            // the given value, or -1 if none does. Count() is only an upper bound for the number
            // of occurrences.
            for (index = 0; index < Count(); index++)
            {
                if (GetParameter(parameter, group_name, index).Value == value)
                {
                    functionReturnValue = index;
                    break;
                }
            }
        }
        return functionReturnValue;
    }

    /// <summary>
    /// Returns the count of lines that the configuration file was read
    /// </summary>
    /// <returns></returns>
    public uint Count()
    {
        return (uint)configuration_list.Count;
    }
    
    /// <summary>
    /// Returns the count of parameters that were defined in a specific group
    /// </summary>
    /// <param name="group_name"></param>
    /// <returns></returns>
    public uint GetGroupCount(string group_name)
    {
        uint functionReturnValue = 0;

        uint _i;
        uint cnt = 0;

        group_name = Strings.Trim(group_name);

        if (Count() == 0)
        {
            functionReturnValue = cnt;
        }
        else
        {
            unchecked
            {
                // Count() is known to be above zero here, so Count() - 1 cannot wrap around to
                // uint.MaxValue.
                var last = Count() - 1;
                for (_i = 0; _i <= last; _i++)
                {
                    // Counts entries whose name equals the group name, which is the number of
                    // occurrences of that group, not the parameters inside it.
                    if (GetParameter(_i).Name == Strings.Trim(group_name))
                    {
                        cnt = cnt +1;
                    }
                }
            }

            functionReturnValue = cnt;
        }

        return functionReturnValue;
    }


    /// <summary>
    /// Use to set the separator that the parameter has after its description
    /// </summary>
    /// <param name="value"></param>
    public void SetDescriptionSeparator(string value)
    {
        value = Strings.Trim(value);
        // The new separator only affects lines read or written after this call. Entries already in
        // memory keep what was parsed with the old separator.
        separator_comment = value;
    }


    /// <summary>
    /// Use to set the character that written after a parameter to mark the value for that parameter
    /// </summary>
    /// <param name="value"></param>
    public void SetParameterSeparator(string value)
    {
        value = Strings.Trim(value);
        // Must be a single character for ParseValue and ParseParameterName to find it. A longer
        // value makes every line read as a group.
        separator_parameter = value;
    }


    /// <summary>
    /// Use to write a group of parameters into the configuration file. The group could contain parameters with the 
    /// same name but different values
    /// </summary>
    /// <param name="name"></param>
    /// <param name="description"></param>
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
    public void WriteGroup(string name, string description = "")
    {

        name = Strings.Trim(name);
        description = Strings.Trim(description);

        FileSystem.FileOpen(file_number, file_to_open, OpenMode.Append,
                              OpenAccess.Default, OpenShare.Default, -1);

        // Blank lines around the header are ignored by ReadParameters, so they only make the file
        // easier to read.
        FileSystem.PrintLine(file_number, "");

        if (description != "")
        {
            FileSystem.PrintLine(file_number, separator_comment + description );
        }

        FileSystem.PrintLine(file_number, name);
        FileSystem.PrintLine(file_number, "");

        FileSystem.FileClose(file_number);
    }


    /// <summary>
    /// Use to write a parameter with a value and a description in the configuration file
    /// </summary>
    /// <param name="name"></param>
    /// <param name="value"></param>
    /// <param name="description"></param>
    [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
    public void WriteParameter(string name, string value, string description = "")
    {
        name = Strings.Trim(name);
        value = Strings.Trim(value);
        description = Strings.Trim(description);

        FileSystem.FileOpen(file_number, file_to_open, OpenMode.Append,
                              OpenAccess.Default, OpenShare.Default, -1);

        if (description != "")
        {
            FileSystem.PrintLine(file_number, "\t" + separator_comment + description + "");
        }

        // The format "<tab>name : value" is what ParseValue and ParseParameterName expect. The
        // spaces around the separator are removed again by their trimming.
        FileSystem.PrintLine(file_number, "\t" + name + " " + separator_parameter + " " + value);

        FileSystem.FileClose(file_number);
    }

    
    }
}
