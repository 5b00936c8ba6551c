using System.Collections.Generic;

namespace QuameDex.Rules
{
    /// <summary>
    /// The rules and macros of one device, as the Rules tab stores them.
    /// </summary>
    public class RulesCollection
    {
        public List<Rule> rules = new List<Rule>();
        public List<RuleMacro> macros = new List<RuleMacro>();
    }

    /// <summary>
    /// Runs the macro named macroName when incoming data matches searchString.
    /// </summary>
    public class Rule
    {
        public string name = "";
        public string searchString = "";
        public string macroName = "";

        public Rule(string name, string searchString, string macroName)
        {
            this.name = name;
            this.searchString = searchString;
            this.macroName = macroName;
        }
    }

    public class RuleMacro
    {
        public string name = "";
        public List<RuleMacroAction> actions = new List<RuleMacroAction>();

        public RuleMacro(string name)
        {
            this.name = name;
        }
    }

    public class RuleMacroAction
    {
        public uint delay;
        public string command = "";

        public RuleMacroAction(uint delay, string command)
        {
            this.delay = delay;
            this.command = command;
        }
    }
}
