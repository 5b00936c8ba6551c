/*
 * Round-trips a RulesCollection through RulesProcessor.getBytes and fromBytes, comparing both
 * sides through Describe, a text form of every macro, action and rule. Here bad input gives null
 * instead of an exception.
 */
using System;
using System.Linq;
using QuameDex.Rules;
using Xunit;

public class RulesProcessorTests
{
    static RulesCollection Sample()
    {
        RulesCollection col = new RulesCollection();
        RuleMacro lights = new RuleMacro("Lights");
        lights.actions.Add(new RuleMacroAction(0, "\\xF2\\x01\\xF3TRLYSET\\xF4C:1:O\\xF5\\xF5"));
        // A 300-character command checks that long actions come back whole.
        lights.actions.Add(new RuleMacroAction(1500, "\\xF2\\x02\\xF3" + new string('X', 300)));
        col.macros.Add(lights);
        col.macros.Add(new RuleMacro("Off"));
        col.rules.Add(new Rule("Door", "OPEN\\x0D", "Lights"));
        col.rules.Add(new Rule("Bye", "CLOSE", "Off"));
        return col;
    }

    static string Describe(RulesCollection c)
    {
        return string.Join("|", c.macros.Select(m => m.name + ":" + string.Join(",", m.actions.Select(a => a.delay + "/" + a.command))))
            + "#" + string.Join("|", c.rules.Select(r => r.name + ":" + r.searchString + ":" + r.macroName));
    }

    // The device keeps the page lines sent between START and END and returns them joined.
    static string Pages(Array lines)
    {
        // Skips the first and last lines, START and END, and joins the rest.
        return string.Join("", (string[])lines, 1, lines.Length - 2);
    }

    [Fact]
    public void RuleSetReadsBackTheSameRulesMacrosAndActions()
    {
        RulesProcessor processor = new RulesProcessor();
        Array lines = processor.getBytes(Sample());
        Assert.Equal("START", lines.GetValue(0));
        Assert.Equal("END", lines.GetValue(lines.Length - 1));
        Assert.Equal(Describe(Sample()), Describe(processor.fromBytes(Pages(lines))));

        // Entries longer than 65535 bytes in all read back whole.
        RulesCollection many = Sample();
        for (int i = 0; i < 1000; i++)
            many.rules.Add(new Rule("R" + i, new string('S', 100), "Off"));
        Assert.Equal(Describe(many), Describe(processor.fromBytes(Pages(processor.getBytes(many)))));
    }

    [Fact]
    public void BadRuleSetsGiveNothing()
    {
        RulesProcessor processor = new RulesProcessor();
        // An empty collection comes back empty, Describe giving just "#", but an empty string
        // gives null.
        Assert.Equal("#", Describe(processor.fromBytes(Pages(processor.getBytes(new RulesCollection())))));
        Assert.Null(processor.fromBytes(""));

        RulesCollection missing = Sample();
        missing.rules.Add(new Rule("Lost", "X", "NoSuchMacro"));
        // A rule naming a missing macro makes getBytes give null.
        Assert.Null(processor.getBytes(missing));

        string pages = Pages(processor.getBytes(Sample()));
        char c = pages[600];
        // Character 600 is swapped between 0 and 1, changing one digit inside the pages; this and
        // a set with two extra characters both give null.
        Assert.Null(processor.fromBytes(pages.Remove(600, 1).Insert(600, c == '0' ? "1" : "0")));
        Assert.Null(processor.fromBytes(pages + "00"));
    }
}
