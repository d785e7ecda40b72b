using System;
using System.IO;
using System.Linq;
using System.Reflection;
using Xunit;

public class CipherMachineTests {
    /// <summary>Rotors 1, 2, 3 at position 1 with ring 1, plug pairs A-B, C-D, ... S-T.</summary>
    private const string Settings = "1\n1\n1\n2\n1\n1\n3\n1\n1\n1\n2\n3\n4\n5\n6\n7\n8\n9\n10\n11\n12\n13\n14\n15\n16\n17\n18\n19\n20\n";

    /// <summary>Runs the program on the given letters and returns the enciphered ones it prints.</summary>
    private static string Encipher(params string[] letters) {
        var output = new StringWriter();
        var input = new StringReader(Settings + string.Join("\n", letters) + "\n.\n");
        TextReader oldIn = Console.In;
        TextWriter oldOut = Console.Out;
        Console.SetIn(input);
        Console.SetOut(output);
        // A new start of the program: its fields, the stored output letters among them, are empty.
        foreach (FieldInfo field in typeof(_SmallBasicProgram).GetFields(BindingFlags.NonPublic | BindingFlags.Static)) {
            field.SetValue(null, null);
        }
        try {
            _SmallBasicProgram._Main();
        } finally {
            Console.SetIn(oldIn);
            Console.SetOut(oldOut);
        }
        Assert.StartsWith("Left rotor (1, 2, 3, 4 or 5) :", output.ToString());
        return output.ToString().Split("letter: ").Last().Trim();
    }

    [Fact]
    public void The_first_letter_takes_the_path_through_plugboard_rotors_and_reflector() {
        // A (1) -> plug 2 -> right rotor 3: [2+1] = 6, -1 = 5 -> middle rotor 2: [5+1] = 9, -1 = 8
        // -> left rotor 1: [8+1] = 22, -1 = 21 -> reflector 2: [21] = 3, +1 = 4 -> left rotor 1
        // holds 4 at 7, -1+1 = 7 -> middle rotor 2 holds 7 at 18, -1+1 = 18 -> right rotor 3 holds
        // 18 at 9, -1 = 8 -> plug 7 = G.
        string cipher = Encipher("A", "B", "C");
        Assert.Equal(3, cipher.Length);
        Assert.Equal('G', cipher[0]);
    }

    [Fact]
    public void The_same_settings_turn_the_cipher_back_into_the_plain_text() {
        string cipher = Encipher("A", "B", "C");
        Assert.Equal("ABC", Encipher(cipher.Select(c => c.ToString()).ToArray()));
        // Four rounds of the alphabet take sums of contact and offset to 26 and past it, and
        // differences below 1: every letter still comes back, and none enciphers to itself.
        string[] plain = Enumerable.Repeat(Enumerable.Range('A', 26).Select(c => ((char)c).ToString()), 4).SelectMany(l => l).ToArray();
        cipher = Encipher(plain);
        Assert.Equal(plain.Length, cipher.Length);
        Assert.DoesNotContain(plain.Select((p, n) => p[0] == cipher[n]), same => same);
        Assert.Equal(string.Concat(plain), Encipher(cipher.Select(c => c.ToString()).ToArray()));
    }
}
