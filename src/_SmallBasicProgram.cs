/// <summary>
/// Runs a console rotor cipher. It reads three rotor choices with positions and ring settings, then
/// ten plugboard pairs, then reads letters until a period, and prints the enciphered text at the
/// end. _Main keeps every setting in static fields and calls beginning once to fill the rotor and
/// reflector tables. Each letter becomes a contact number from 1 to 26. That number goes through
/// the plugboard, forward through the right, middle and left rotors, off the reflector, back by
/// inverse table search, and through the plugboard again, and translate turns it back into a
/// letter. move then advances the offsets, so the next letter meets shifted wiring.
/// </summary>
internal sealed class _SmallBasicProgram {

    /// <summary>
    /// Counts calls to move. _Main sets it to 0 before any input is read, and move adds 1 on every
    /// call. That is one per pass of the letter loop, including the pass that reads the closing
    /// period, so after the run it is one more than the number of letters stored in ending.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive r;

    /// <summary>
    /// Counts steps of the middle rotor. _Main starts it at 0, and move adds 1 at the same moment
    /// it raises midpos. That happens only when rightpos has just become equal to the right rotor's
    /// threshold in r1 minus 1, so with a fixed right rotor and ring it grows far more slowly than
    /// r.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive m;

    /// <summary>
    /// Counts steps of the left rotor, starting at 0 in _Main. move adds 1 together with leftpos,
    /// and that code sits inside the middle-rotor carry branch. So the count can rise only on a
    /// call where the right rotor has just carried the middle rotor and the middle rotor has in
    /// turn landed on its own threshold.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive l;

    /// <summary>
    /// Next free index in ending. _Main sets it to 1 before the loop, and it goes up by one after
    /// each enciphered letter is stored, so ending fills indexes 1, 2, 3 and so on with no gaps.
    /// The print loop at the end counts the items and walks from 1 to that count, which reaches
    /// every letter only because of this gap-free filling. The closing period is never stored, so
    /// it never advances time.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive time;

    /// <summary>
    /// Rotor number chosen for the left slot, as typed. It is the row index into rotor for the left
    /// forward lookup and for the first inverse search, and the index into r1 for the left rotor's
    /// threshold in move. beginning fills rotor rows 1 to 5, and move fills r1 indexes 1 to 5, so
    /// only those numbers select tables that this class builds.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive left;

    /// <summary>
    /// Offset of the left rotor. It is added before the left lookup and taken off after it, both
    /// forward and back. _Main sets it to (position - 1 + ring) mod 26, which is 0 to 25 for inputs
    /// from 1 to 26. move raises it only on a middle carry and sets it back to 1 once it passes 26.
    /// Every shifted value is wrapped into 1 to 26 before use, so offsets 0 and 26 move contacts
    /// alike.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive leftpos;

    /// <summary>
    /// Ring setting of the left rotor. It is read once and added into leftpos at start-up. move
    /// reads it again on every call, adding it to r1[left], so the same ring value both shifts the
    /// wiring and moves the point at which the left rotor would be carried.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive leftring;

    /// <summary>
    /// Rotor number for the middle slot. It is used like left: as the row index into rotor for the
    /// middle forward lookup and the second inverse search, and as the index into r1 that gives the
    /// threshold at which the middle rotor carries the left one.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive middle;

    /// <summary>
    /// Offset of the middle rotor, set from the position and ring in the same way as leftpos. In
    /// move it changes only when the right rotor carries. When it then equals its own threshold
    /// minus 1, it carries the left rotor in turn. Like the other offsets, it goes back to 1 once
    /// it passes 26.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive midpos;

    /// <summary>
    /// Ring setting of the middle rotor. It is added into midpos once at start-up and added to
    /// r1[middle] on every move call, so it affects both the middle wiring shift and the moment the
    /// left rotor steps.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive midring;

    /// <summary>
    /// Rotor number for the right slot. Each letter meets this rotor first going in and last coming
    /// out. It indexes rotor for the first forward lookup and the last inverse search, and r1 for
    /// the threshold at which the middle rotor is carried.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive right;

    /// <summary>
    /// Offset of the right rotor. It is set like leftpos. move then adds 1 after every pass of the
    /// letter loop, so each letter is enciphered one offset further on than the letter before it.
    /// Past 26 it goes back to 1, and every step that lands on the right rotor's threshold minus 1
    /// carries the middle rotor.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive rightpos;

    /// <summary>
    /// Ring setting of the right rotor. It is added into rightpos once at start-up and added to
    /// r1[right] on every move call, which shifts the step at which the middle rotor is carried by
    /// the same amount.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive rightring;

    /// <summary>
    /// Row of reflector used for the turn-around step. _Main sets it to 2 and never asks the user
    /// for it. beginning fills rows 1 and 3 as well, so picking either of those means changing the
    /// assignment in _Main; nothing else in the class writes this field.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive reflect;

    /// <summary>
    /// Plugboard pairs stored as a two-level array. plug[k][1] and plug[k][2] are the two contacts
    /// of connection k, for k from 1 to 10. The same pairs are applied on the way in and on the way
    /// out: a contact matching either end of a pair is replaced by the other end.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive plug;

    /// <summary>
    /// Holds the text typed on the current pass. After translate, it holds the output letter that
    /// is stored in ending. The loop condition tests it after that overwrite. This still stops only
    /// on a typed period, because translate writes only A to Z or leaves the typed text in place.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive letter;

    /// <summary>
    /// Contact number carried through every stage of one letter, 1 to 26 standing for A to Z. The
    /// letter chain in _Main sets it, and each plugboard, rotor and reflector step replaces it with
    /// the contact that stage leads to. translate reads the final value to choose the output
    /// letter.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive num;

    /// <summary>
    /// Pair index for both plugboard loops. It runs from 1 to 10 to match the ten pairs read at
    /// start-up, and each loop resets it to 1 before it starts.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive a;

    /// <summary>
    /// Rotor wiring tables, rotor[n][k], for rotor n from 1 to 5 and contact k from 1 to 26, filled
    /// by beginning. Each row holds every value from 1 to 26 exactly once. The forward step is
    /// therefore a plain lookup, and the backward step can find the single index whose entry equals
    /// num.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive rotor;

    /// <summary>
    /// Turn-around tables, reflector[n][k], for n from 1 to 3, filled by beginning. In every row
    /// the entries pair contacts off: if k maps to j, then j maps back to k, and no contact maps to
    /// itself. So the signal always comes back on a different contact from the one it reached the
    /// reflector on.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive reflector;

    /// <summary>
    /// Flag for the three inverse searches, holding the text "true" or "false" rather than a
    /// Boolean. Each search sets it to "true" before it starts and to "false" on its first hit.
    /// Later iterations of that search then skip the assignment, even though num has just changed
    /// and could match a later entry.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive xc;

    /// <summary>
    /// Loop counter shared by the three inverse searches, which each reset it to 1 and run it up to
    /// 26, and by the final loop that prints ending. None of these loops are nested, so sharing one
    /// counter is possible.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive i;

    private static Microsoft.SmallBasic.Library.Primitive v;

    /// <summary>
    /// Enciphered output, one letter per index from 1 upward, in the order the letters were
    /// entered. It is written only inside the letter loop and printed once, after the loop ends.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive ending;

    /// <summary>
    /// Carry thresholds indexed by rotor number, 1 to 5. move rebuilds it from fixed base values at
    /// the start of every call and then adds each chosen rotor's ring setting. The entry for a
    /// rotor then tells move at which offset that rotor carries the next one to its left.
    /// </summary>
    private static Microsoft.SmallBasic.Library.Primitive r1;

    /// <summary>
    /// Drives the whole run in three phases: it reads the settings, enciphers letters in a loop,
    /// and prints the stored output. beginning must run before the loop, because the loop is the
    /// first code that reads rotor and reflector. The offsets must be final before the loop starts,
    /// because each pass enciphers with the current offsets and only then calls move.
    /// </summary>
    internal static void _Main() {
        Microsoft.SmallBasic.Library.Internal.SmallBasicApplication.BeginProgram();
        // The step counters start at 0 and time starts at 1. The first stored letter therefore
        // goes to ending[1], the index the print loop starts from, and the counters show how many
        // steps have been taken since start-up.
        r = ((Microsoft.SmallBasic.Library.Primitive)0);
        m = ((Microsoft.SmallBasic.Library.Primitive)0);
        l = ((Microsoft.SmallBasic.Library.Primitive)0);
        time = ((Microsoft.SmallBasic.Library.Primitive)1);
        // The number typed here becomes left. ReadNumber takes a number, so the rotor, position
        // and ring prompts all expect digits rather than letters. Positions and rings are counted
        // from 1, so 1 to 26 stand for the 26 contacts.
        Microsoft.SmallBasic.Library.TextWindow.Write(((Microsoft.SmallBasic.Library.Primitive)"Left rotor (1, 2, 3, 4 or 5) :"));
        left = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        Microsoft.SmallBasic.Library.TextWindow.WriteLine(((Microsoft.SmallBasic.Library.Primitive)"Position: "));
        leftpos = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        // The position is entered counting from 1. Taking off 1 makes position 1 a zero offset
        // before the ring setting is added, so a rotor set to position 1 with ring 0 would look up
        // its table without any shift.
        leftpos -= ((Microsoft.SmallBasic.Library.Primitive)1);
        Microsoft.SmallBasic.Library.TextWindow.WriteLine(((Microsoft.SmallBasic.Library.Primitive)"Ring Setting: "));
        leftring = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        // The ring setting is added into the same offset, so after this line position and ring act
        // as one combined shift in the cipher path. For example, position 5 with ring 3 gives 4 +
        // 3 = 7. The ring is read again in move, where it also shifts the carry threshold.
        leftpos += (leftring);
        // Remainder by 26 keeps the start offset in 0 to 25 for inputs from 1 to 26. For example,
        // position 26 with ring 26 gives 25 + 26 = 51, and 51 mod 26 is 25, while position 1 with
        // ring 25 gives 0 + 25 = 25 as well.
        leftpos = Microsoft.SmallBasic.Library.Math.Remainder(leftpos, ((Microsoft.SmallBasic.Library.Primitive)26));
        Microsoft.SmallBasic.Library.TextWindow.Write(((Microsoft.SmallBasic.Library.Primitive)"Middle rotor: "));
        // The middle rotor goes through the same three reads and the same arithmetic as the left
        // rotor: position minus 1, plus ring, then remainder by 26.
        middle = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        Microsoft.SmallBasic.Library.TextWindow.WriteLine(((Microsoft.SmallBasic.Library.Primitive)"Position: "));
        midpos = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        midpos -= ((Microsoft.SmallBasic.Library.Primitive)1);
        Microsoft.SmallBasic.Library.TextWindow.WriteLine(((Microsoft.SmallBasic.Library.Primitive)"Ring Setting: "));
        midring = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        midpos += (midring);
        // For example, position 1 with ring 1 gives 0 + 1 = 1, so the middle offset is 1. Position
        // 3 with ring 24 gives 2 + 24 = 26, which the remainder turns into 0.
        midpos = Microsoft.SmallBasic.Library.Math.Remainder(midpos, ((Microsoft.SmallBasic.Library.Primitive)26));
        Microsoft.SmallBasic.Library.TextWindow.Write(((Microsoft.SmallBasic.Library.Primitive)"Right rotor: "));
        // The right rotor is read last, although it is the rotor each letter meets first and the
        // only one that move advances on every pass.
        right = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        Microsoft.SmallBasic.Library.TextWindow.WriteLine(((Microsoft.SmallBasic.Library.Primitive)"Position: "));
        rightpos = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        rightpos -= ((Microsoft.SmallBasic.Library.Primitive)1);
        Microsoft.SmallBasic.Library.TextWindow.WriteLine(((Microsoft.SmallBasic.Library.Primitive)"Ring Setting: "));
        rightring = Microsoft.SmallBasic.Library.TextWindow.ReadNumber();
        rightpos += (rightring);
        // Running example for the comments below. Left is rotor 1, middle is rotor 2 and right is
        // rotor 3. Every position and ring is 1, so each offset is (1 - 1 + 1) mod 26 = 1, and no
        // plug pair uses contact 1 or 13. Under these settings the letter A, typed first, is
        // traced through each stage.
        rightpos = Microsoft.SmallBasic.Library.Math.Remainder(rightpos, ((Microsoft.SmallBasic.Library.Primitive)26));
        // Fixed here rather than read, and set before beginning runs. The value only picks a row,
        // so it takes effect at the reflector lookup inside the loop.
        reflect = ((Microsoft.SmallBasic.Library.Primitive)2);
        // Ten pairs follow as twenty numbers, read in order: the first and second contact of pair
        // 1, then pair 2, and so on. Contacts use the same scheme as the letter chain below, with
        // A as 1 through Z as 26, so a pair typed as 1 and 26 joins A and Z.
        Microsoft.SmallBasic.Library.TextWindow.WriteLine(((Microsoft.SmallBasic.Library.Primitive)"Please enter the ten plug board connections"));
        // The code stores the result of SetArrayValue back into the variable, so setting the
        // nested entry plug[1][1] takes three steps in one line. GetArrayValue fetches row 1, the
        // inner SetArrayValue gives that row with index 1 set to the number read, and the outer
        // SetArrayValue puts the row back under index 1. beginning builds its tables with the same
        // pattern.
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)1));
        // The second contact of pair 1 goes into the same row under index 2. A pair whose two
        // numbers are equal swaps a contact with itself, which leaves that contact unchanged on
        // both passes through the plugboard.
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)1));
        // Pair 2 starts. Every later pair repeats the same row copy with its own row index. All
        // twenty ReadNumber calls always happen, so the user must type twenty numbers before any
        // letter can be entered.
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)2));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)2));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)3));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)3));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)4));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)4));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)5));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)5));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)6)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)6));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)6)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)6));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)7)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)7));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)7)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)7));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)8)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)8));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)8)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)8));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)9)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)9));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)9)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)9));
        // Pair 10 is the last row read. Both plugboard loops stop at a = 10, so they consult
        // exactly the rows filled here.
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)10)), ((Microsoft.SmallBasic.Library.Primitive)1)), plug, ((Microsoft.SmallBasic.Library.Primitive)10));
        plug = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.TextWindow.ReadNumber(), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, ((Microsoft.SmallBasic.Library.Primitive)10)), ((Microsoft.SmallBasic.Library.Primitive)2)), plug, ((Microsoft.SmallBasic.Library.Primitive)10));
        // Fills rotor and reflector. It runs after every prompt and before the loop, the first
        // place those tables are read. Moving the call below the loop would leave every lookup
        // inside it reading unfilled tables.
        beginning();
        // Any value other than "." lets the loop condition pass on its first test. "r" is only
        // that seed, and the first Read inside the loop replaces it before anything else uses
        // letter.
        letter = ((Microsoft.SmallBasic.Library.Primitive)"r");
        // The loop stops only when the value tested is a period. On cipher passes translate has
        // already replaced letter with a letter from A to Z, so only a pass whose input was "."
        // ends the loop, and it does so after that pass's move call.
        while ((letter != ((Microsoft.SmallBasic.Library.Primitive)"."))) {
            Microsoft.SmallBasic.Library.TextWindow.Write(((Microsoft.SmallBasic.Library.Primitive)"letter: "));
            // Read takes a whole line, so each pass expects one letter followed by Enter. The
            // chain below compares the whole line with single letters, so input such as "AB" or an
            // empty line matches no branch.
            letter = Microsoft.SmallBasic.Library.TextWindow.Read();
            // Capital letters A to Z map to contacts 1 to 26 in alphabet order. translate applies
            // the reverse mapping at the end, so a contact number that survives every stage
            // unchanged would come back as the letter typed.
            if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"A"))) {
                num = ((Microsoft.SmallBasic.Library.Primitive)1);
            }
            else {
                // Each else holds the next test, so at most one branch assigns num on a pass, and
                // the tests stop at the first match. Later letters cost more comparisons, which
                // makes no difference at one letter per line.
                if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"B"))) {
                    num = ((Microsoft.SmallBasic.Library.Primitive)2);
                }
                else {
                    if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"C"))) {
                        num = ((Microsoft.SmallBasic.Library.Primitive)3);
                    }
                    else {
                        if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"D"))) {
                            num = ((Microsoft.SmallBasic.Library.Primitive)4);
                        }
                        else {
                            if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"E"))) {
                                num = ((Microsoft.SmallBasic.Library.Primitive)5);
                            }
                            else {
                                if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"F"))) {
                                    num = ((Microsoft.SmallBasic.Library.Primitive)6);
                                }
                                else {
                                    if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"G"))) {
                                        num = ((Microsoft.SmallBasic.Library.Primitive)7);
                                    }
                                    else {
                                        if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"H"))) {
                                            num = ((Microsoft.SmallBasic.Library.Primitive)8);
                                        }
                                        else {
                                            if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"I"))) {
                                                num = ((Microsoft.SmallBasic.Library.Primitive)9);
                                            }
                                            else {
                                                if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"J"))) {
                                                    num = ((Microsoft.SmallBasic.Library.Primitive)10);
                                                }
                                                else {
                                                    if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"K"))) {
                                                        num = ((Microsoft.SmallBasic.Library.Primitive)11);
                                                    }
                                                    else {
                                                        if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"L"))) {
                                                            num = ((Microsoft.SmallBasic.Library.Primitive)12);
                                                        }
                                                        else {
                                                            // M maps to 13. In the running example, A comes out
                                                            // at contact 13, which translate turns into M.
                                                            if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"M"))) {
                                                                num = ((Microsoft.SmallBasic.Library.Primitive)13);
                                                            }
                                                            else {
                                                                if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"N"))) {
                                                                    num = ((Microsoft.SmallBasic.Library.Primitive)14);
                                                                }
                                                                else {
                                                                    if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"O"))) {
                                                                        num = ((Microsoft.SmallBasic.Library.Primitive)15);
                                                                    }
                                                                    else {
                                                                        if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"P"))) {
                                                                            num = ((Microsoft.SmallBasic.Library.Primitive)16);
                                                                        }
                                                                        else {
                                                                            if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"Q"))) {
                                                                                num = ((Microsoft.SmallBasic.Library.Primitive)17);
                                                                            }
                                                                            else {
                                                                                if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"R"))) {
                                                                                    num = ((Microsoft.SmallBasic.Library.Primitive)18);
                                                                                }
                                                                                else {
                                                                                    if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"S"))) {
                                                                                        num = ((Microsoft.SmallBasic.Library.Primitive)19);
                                                                                    }
                                                                                    else {
                                                                                        if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"T"))) {
                                                                                            num = ((Microsoft.SmallBasic.Library.Primitive)20);
                                                                                        }
                                                                                        else {
                                                                                            if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"U"))) {
                                                                                                num = ((Microsoft.SmallBasic.Library.Primitive)21);
                                                                                            }
                                                                                            else {
                                                                                                if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"V"))) {
                                                                                                    num = ((Microsoft.SmallBasic.Library.Primitive)22);
                                                                                                }
                                                                                                else {
                                                                                                    if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"W"))) {
                                                                                                        num = ((Microsoft.SmallBasic.Library.Primitive)23);
                                                                                                    }
                                                                                                    else {
                                                                                                        if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"X"))) {
                                                                                                            num = ((Microsoft.SmallBasic.Library.Primitive)24);
                                                                                                        }
                                                                                                        else {
                                                                                                            if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"Y"))) {
                                                                                                                num = ((Microsoft.SmallBasic.Library.Primitive)25);
                                                                                                            }
                                                                                                            else {
                                                                                                                // Z is the last test. Input that matches none of A
                                                                                                                // to Z, such as the period, leaves num as the
                                                                                                                // previous pass left it. For the period that value
                                                                                                                // is never used, because the cipher steps below are
                                                                                                                // skipped. Any other unmatched input goes on with
                                                                                                                // num as it stands.
                                                                                                                if ((letter == ((Microsoft.SmallBasic.Library.Primitive)"Z"))) {
                                                                                                                    num = ((Microsoft.SmallBasic.Library.Primitive)26);
                                                                                                                }
                                                                                                            }
                                                                                                        }
                                                                                                    }
                                                                                                }
                                                                                            }
                                                                                        }
                                                                                    }
                                                                                }
                                                                            }
                                                                        }
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // The period skips encipherment and storage, so it never appears in ending and never
            // advances time. move still runs for that pass, below this block.
            if ((letter != ((Microsoft.SmallBasic.Library.Primitive)"."))) {
                // Plugboard on the way in. Each of the ten pairs is tried in turn. If num equals
                // either end of a pair, it becomes the other end, and a contact found in no pair
                // passes through unchanged. For example, with pair 1 set to 4 and 9, num 4 becomes
                // 9 and num 9 becomes 4.
                a = ((Microsoft.SmallBasic.Library.Primitive)1);
                while ((a <= ((Microsoft.SmallBasic.Library.Primitive)10))) {
                    // Tests the first contact of pair a. The else branch tries the second contact
                    // only when the first did not match, so a single pair replaces num at most
                    // once.
                    if ((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, a), ((Microsoft.SmallBasic.Library.Primitive)1)) == num)) {
                        num = Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, a), ((Microsoft.SmallBasic.Library.Primitive)2));
                    }
                    else {
                        if ((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, a), ((Microsoft.SmallBasic.Library.Primitive)2)) == num)) {
                            num = Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, a), ((Microsoft.SmallBasic.Library.Primitive)1));
                        }
                    }
                    // The loop always visits all ten pairs, including after a swap has been made.
                    a += ((Microsoft.SmallBasic.Library.Primitive)1);
                }
                // Forward through the right rotor. Adding rightpos turns the incoming contact into
                // an index on the turned rotor. The table lookup applies that rotor's wiring, and
                // subtracting rightpos turns the result back into a contact on the fixed side. For
                // example, num 3 with rightpos 2 enters at index 5, and rotor[right][5] minus 2 is
                // passed on. After each shift the value is brought back to a contact from 1 to 26:
                // 25 is added before the remainder by 26 and 1 after it, so a sum of 26 gives 26 and
                // a difference below 1 goes round to the top, where a plain remainder would give 0
                // or a negative index that no table holds.
                num += (rightpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                // Running example: A enters as contact 1 and the shift by rightpos 1 makes it 2.
                // rotor[3][2] is 4, and taking off the offset on the next line turns that into 3.
                num = Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, right), num);
                num -= (rightpos);
                // The lowest value that can reach a wrap is 1 minus an offset of 26, which is -25.
                // -25 + 25 is 0, 0 mod 26 is 0, and adding 1 gives 1. So the wrap never sees a
                // negative sum from offsets up to 26.
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                // Middle rotor, forward, using the same add, wrap, look up, subtract, wrap
                // sequence as the right rotor. Running example: 3 plus midpos 1 is 4, rotor[2][4]
                // is 11, and 11 minus 1 is 10.
                num += (midpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                num = Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, middle), num);
                num -= (midpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                // Left rotor, forward. Running example: 10 plus leftpos 1 is 11, rotor[1][11] is
                // 14, and 14 minus 1 gives 13, the contact handed to the reflector.
                num += (leftpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                num = Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, left), num);
                num -= (leftpos);
                // This wrap keeps num in 1 to 26 before it indexes reflector. The reflector step
                // has no offset of its own to be wrapped afterwards, so without this a value such
                // as 0 or 27 would reach a table that has no such index.
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                // Reflector lookup with no offset, since the reflector is never turned by move.
                // Running example: reflector[2][13] is 15. Because the row pairs contacts and maps
                // none to itself, the signal always leaves on a different contact from the one it
                // arrived on.
                num = Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, reflect), num);
                // The return path starts by shifting onto the left rotor again, before the inverse
                // search. Running example: 15 plus leftpos 1 is 16.
                num += (leftpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                // xc must be reset to "true" before each inverse search. Otherwise a search that
                // follows one that already found a match would assign nothing.
                xc = ((Microsoft.SmallBasic.Library.Primitive)"true");
                i = ((Microsoft.SmallBasic.Library.Primitive)1);
                // Inverse of the left rotor: scan all 26 entries for the index whose entry equals
                // num, and make that index the new num. The xc flag matters because num changes
                // inside the loop. With left rotor 1 and num 5, index 1 holds 5, so num becomes 1.
                // Without the flag, index 21, which holds 1, would then replace it with 21.
                while ((i <= ((Microsoft.SmallBasic.Library.Primitive)26))) {
                    if ((((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, left), i) == num)) 
                                && (xc == ((Microsoft.SmallBasic.Library.Primitive)"true")))) {
                        // Running example: 16 is found at index 20, so num becomes 20. Each rotor
                        // row holds every value once, so for num from 1 to 26 exactly one index
                        // matches and the search always assigns.
                        num = i;
                        xc = ((Microsoft.SmallBasic.Library.Primitive)"false");
                    }
                    i += ((Microsoft.SmallBasic.Library.Primitive)1);
                }
                // Takes off the left offset, then adds the middle offset, wrapping after each.
                // Running example: 20 minus 1 is 19, and 19 plus 1 is 20.
                num -= (leftpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                num += (midpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                xc = ((Microsoft.SmallBasic.Library.Primitive)"true");
                i = ((Microsoft.SmallBasic.Library.Primitive)1);
                // Inverse of the middle rotor, with the same scan and flag as the left search.
                // Running example: rotor[2][14] is 20, so num becomes 14.
                while ((i <= ((Microsoft.SmallBasic.Library.Primitive)26))) {
                    if ((((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, middle), i) == num)) 
                                && (xc == ((Microsoft.SmallBasic.Library.Primitive)"true")))) {
                        num = i;
                        xc = ((Microsoft.SmallBasic.Library.Primitive)"false");
                    }
                    i += ((Microsoft.SmallBasic.Library.Primitive)1);
                }
                // Running example: 14 minus midpos 1 is 13, and 13 plus rightpos 1 is 14, ready
                // for the last search.
                num -= (midpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                num += (rightpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                xc = ((Microsoft.SmallBasic.Library.Primitive)"true");
                i = ((Microsoft.SmallBasic.Library.Primitive)1);
                // Inverse of the right rotor, the last rotor step. Running example: rotor[3][14]
                // is 14, so num stays 14. Unlike the reflector, a rotor row may map a contact to
                // itself.
                while ((i <= ((Microsoft.SmallBasic.Library.Primitive)26))) {
                    if ((((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, right), i) == num)) 
                                && (xc == ((Microsoft.SmallBasic.Library.Primitive)"true")))) {
                        num = i;
                        xc = ((Microsoft.SmallBasic.Library.Primitive)"false");
                    }
                    i += ((Microsoft.SmallBasic.Library.Primitive)1);
                }
                // Running example: 14 minus rightpos 1 gives 13 after the wrap, the contact that
                // goes to the outgoing plugboard.
                num -= (rightpos);
                num = (Microsoft.SmallBasic.Library.Math.Remainder((num + ((Microsoft.SmallBasic.Library.Primitive)25)), ((Microsoft.SmallBasic.Library.Primitive)26)) + ((Microsoft.SmallBasic.Library.Primitive)1));
                // Plugboard on the way out, using the same ten pairs and the same swap rule as on
                // the way in. Running example: no pair holds 13, so 13 passes through unchanged.
                a = ((Microsoft.SmallBasic.Library.Primitive)1);
                while ((a <= ((Microsoft.SmallBasic.Library.Primitive)10))) {
                    if ((num == Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, a), ((Microsoft.SmallBasic.Library.Primitive)1)))) {
                        num = Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, a), ((Microsoft.SmallBasic.Library.Primitive)2));
                        v = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)"False"), v, a);
                    }
                    else {
                        if ((num == Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, a), ((Microsoft.SmallBasic.Library.Primitive)2)))) {
                            num = Microsoft.SmallBasic.Library.Primitive.GetArrayValue(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(plug, a), ((Microsoft.SmallBasic.Library.Primitive)1));
                        }
                    }
                    a += ((Microsoft.SmallBasic.Library.Primitive)1);
                }
                // translate turns num into a capital letter and writes it to letter. Running
                // example: 13 gives M, so A typed first at these settings enciphers to M.
                translate();
                // Stores the output letter under index time before time advances, so the output
                // keeps the order of the input.
                ending = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(letter, ending, time);
                time += ((Microsoft.SmallBasic.Library.Primitive)1);
            }
            // move runs after the letter is enciphered. So the first letter uses the offsets set
            // at start-up, and each later letter sees one more step of the right rotor. In the
            // running example the next letter is enciphered with rightpos 2.
            move();
        }
        // Prints the output as one run of letters with no separators. GetItemCount gives the
        // number of stored letters. Because the indexes run from 1 to that count without gaps, the
        // loop ends on the last letter entered.
        i = ((Microsoft.SmallBasic.Library.Primitive)1);
        while ((i <= Microsoft.SmallBasic.Library.Array.GetItemCount(ending))) {
            Microsoft.SmallBasic.Library.TextWindow.Write(Microsoft.SmallBasic.Library.Primitive.GetArrayValue(ending, i));
            i += ((Microsoft.SmallBasic.Library.Primitive)1);
        }
        // Ends the output line once every stored letter has been written.
        Microsoft.SmallBasic.Library.TextWindow.WriteLine(((Microsoft.SmallBasic.Library.Primitive)" "));
        // PauseIfVisible waits for a key press while the text window is open, so the result stays
        // on screen until the user dismisses it, before EndProgram runs.
        Microsoft.SmallBasic.Library.TextWindow.PauseIfVisible();
        Microsoft.SmallBasic.Library.Internal.SmallBasicApplication.EndProgram();
    }

    /// <summary>
    /// Fills five rotor rows and three reflector rows, 26 entries each, one entry per line, using
    /// the same row copy and store as plug. _Main calls it once. Each line writes a fixed value to
    /// a fixed index, so running it again would give the same tables. Every rotor row holds each
    /// value from 1 to 26 once, which the inverse searches need. Every reflector row pairs
    /// contacts, so reflecting twice returns the starting contact.
    /// </summary>
    internal static void beginning() {
        // Row 1 begins. rotor[1][1] is 5, so contact 1 leaves this rotor as 5 going forward, and
        // the inverse search turns 5 back into 1.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)5), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)1)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)2)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)13), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)3)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)4)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)12), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)5)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)7), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)6)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)4), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)7)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)17), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)8)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)22), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)9)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)26), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)10)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        // rotor[1][11] is 14, the left rotor's forward step in the running example.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)14), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)11)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)20), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)12)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)15), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)13)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)14)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)25), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)15)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)8), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)16)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)24), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)17)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)21), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)18)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        // rotor[1][19] is 19, an example of a rotor mapping a contact to itself, which the
        // reflector rows never do.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)19), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)19)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        // rotor[1][20] is 16, the entry the inverse search finds for 16 in the running example.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)16), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)20)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)21)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)9), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)22)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)2), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)23)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)24)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)3), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)25)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        // Index 26 completes row 1. The next line starts row 2 at index 1, and every row follows
        // the same 1 to 26 order.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)10), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)26)), rotor, ((Microsoft.SmallBasic.Library.Primitive)1));
        // Row 2 begins. Its index 1 holds 1, so with a zero offset contact 1 passes through this
        // rotor unchanged.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)1)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)10), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)2)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)4), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)3)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        // rotor[2][4] is 11, the middle rotor's forward step in the running example.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)4)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)19), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)5)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)9), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)6)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)7)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)21), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)8)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)24), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)9)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)2), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)10)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)12), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)11)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)8), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)12)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)13)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        // rotor[2][14] is 20, the entry the inverse search finds for 20 in the running example.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)20), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)14)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)13), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)15)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)3), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)16)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)17), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)17)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)7), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)18)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)26), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)19)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)14), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)20)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)16), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)21)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)25), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)22)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)23)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)22), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)24)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)15), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)25)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)5), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)26)), rotor, ((Microsoft.SmallBasic.Library.Primitive)2));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)2), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)1)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        // Row 3 has begun. rotor[3][2] is 4, the first rotor lookup of the running example.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)4), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)2)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)3)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)8), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)4)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)10), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)5)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)12), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)6)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)3), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)7)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)16), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)8)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)9)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)20), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)10)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)24), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)11)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)22), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)12)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)26), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)13)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        // rotor[3][14] is 14, so in the running example the last inverse search, looking for 14,
        // stops at index 14.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)14), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)14)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)25), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)15)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)5), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)16)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)9), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)17)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)18)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)7), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)19)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)20)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)21)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)13), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)22)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)21), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)23)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)19), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)24)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)17), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)25)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)15), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)26)), rotor, ((Microsoft.SmallBasic.Library.Primitive)3));
        // Row 4 begins. It is read only when one of the three slots is given rotor number 4.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)5), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)1)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)19), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)2)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)15), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)3)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)22), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)4)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)16), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)5)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)26), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)6)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)10), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)7)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)8)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)25), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)9)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)17), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)10)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)21), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)11)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)9), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)12)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)13)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)8), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)14)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)24), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)15)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)12), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)16)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)14), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)17)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)18)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)20), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)19)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)7), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)20)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)21)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)4), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)22)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)3), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)23)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)13), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)24)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)25)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)2), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)4)), ((Microsoft.SmallBasic.Library.Primitive)26)), rotor, ((Microsoft.SmallBasic.Library.Primitive)4));
        // Row 5 begins, the last rotor row. move's r1 also stops at index 5, so rotor numbers 1 to
        // 5 have both a wiring row and a threshold.
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)22), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)1)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)26), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)2)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)2), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)3)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)4)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)7), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)5)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)9), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)6)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)20), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)7)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)25), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)8)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)21), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)9)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)16), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)10)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)19), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)11)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)4), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)12)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)14), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)13)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)8), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)14)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)12), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)15)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)24), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)16)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)17)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)18)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)13), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)19)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)10), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)20)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)17), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)21)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)15), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)22)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)23)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)5), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)24)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)3), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)25)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        rotor = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(rotor, ((Microsoft.SmallBasic.Library.Primitive)5)), ((Microsoft.SmallBasic.Library.Primitive)26)), rotor, ((Microsoft.SmallBasic.Library.Primitive)5));
        // Reflector row 1 begins. Index 1 holds 5 and index 5 holds 1, the pairing every reflector
        // row follows for all 26 contacts.
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)5), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)1)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)10), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)2)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)13), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)3)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)26), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)4)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)5)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)12), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)6)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)25), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)7)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)24), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)8)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)22), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)9)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)2), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)10)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)11)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)12)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)3), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)13)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)14)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)17), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)15)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)21), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)16)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)15), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)17)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)14), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)18)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)20), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)19)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)19), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)20)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)16), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)21)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)9), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)22)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)23)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)8), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)24)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)7), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)25)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)4), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)1)), ((Microsoft.SmallBasic.Library.Primitive)26)), reflector, ((Microsoft.SmallBasic.Library.Primitive)1));
        // Reflector row 2 begins. This is the row _Main selects through reflect = 2, so it is the
        // only reflector row used as the code stands.
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)25), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)1)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)2)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)21), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)3)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)8), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)4)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)17), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)5)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)19), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)6)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)12), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)7)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)4), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)8)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)16), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)9)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)24), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)10)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)14), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)11)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)7), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)12)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        // reflector[2][13] is 15, and two lines down reflector[2][15] is 13. This is the pair the
        // running example passes through.
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)15), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)13)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)14)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)13), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)15)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)9), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)16)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)5), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)17)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)2), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)18)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)19)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)26), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)20)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)3), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)21)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)22)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)22), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)23)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)10), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)24)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)25)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)20), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)2)), ((Microsoft.SmallBasic.Library.Primitive)26)), reflector, ((Microsoft.SmallBasic.Library.Primitive)2));
        // Reflector row 3 begins. Like row 1, it is filled but is used only if reflect is set to
        // 3.
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)1)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)22), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)2)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)16), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)3)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)10), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)4)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)9), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)5)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)6)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)15), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)7)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)25), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)8)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)5), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)9)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)4), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)10)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)11)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)26), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)12)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)24), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)13)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)14)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)7), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)15)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)3), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)16)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)20), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)17)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)18)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)21), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)19)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)17), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)20)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)19), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)21)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)2), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)22)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)14), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)23)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)13), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)24)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)8), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)25)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
        // Last entry. After this line, every rotor and reflector index the loop can look up, 1 to
        // 26 in each row, has been set.
        reflector = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)12), Microsoft.SmallBasic.Library.Primitive.GetArrayValue(reflector, ((Microsoft.SmallBasic.Library.Primitive)3)), ((Microsoft.SmallBasic.Library.Primitive)26)), reflector, ((Microsoft.SmallBasic.Library.Primitive)3));
    }

    /// <summary>
    /// Turns num back into a capital letter, 1 to A through 26 to Z, the reverse of the chain in
    /// _Main. It reads only num and writes only letter. If num is outside 1 to 26, no branch
    /// matches and letter keeps its value, which on a cipher pass is the text typed on that pass.
    /// </summary>
    internal static void translate() {
        // 1 gives A, matching the A to 1 branch at the top of the chain in _Main, so the two
        // chains are inverse to each other letter for letter.
        if ((num == ((Microsoft.SmallBasic.Library.Primitive)1))) {
            letter = ((Microsoft.SmallBasic.Library.Primitive)"A");
        }
        else {
            if ((num == ((Microsoft.SmallBasic.Library.Primitive)2))) {
                letter = ((Microsoft.SmallBasic.Library.Primitive)"B");
            }
            else {
                if ((num == ((Microsoft.SmallBasic.Library.Primitive)3))) {
                    letter = ((Microsoft.SmallBasic.Library.Primitive)"C");
                }
                else {
                    if ((num == ((Microsoft.SmallBasic.Library.Primitive)4))) {
                        letter = ((Microsoft.SmallBasic.Library.Primitive)"D");
                    }
                    else {
                        if ((num == ((Microsoft.SmallBasic.Library.Primitive)5))) {
                            letter = ((Microsoft.SmallBasic.Library.Primitive)"E");
                        }
                        else {
                            if ((num == ((Microsoft.SmallBasic.Library.Primitive)6))) {
                                letter = ((Microsoft.SmallBasic.Library.Primitive)"F");
                            }
                            else {
                                if ((num == ((Microsoft.SmallBasic.Library.Primitive)7))) {
                                    letter = ((Microsoft.SmallBasic.Library.Primitive)"G");
                                }
                                else {
                                    if ((num == ((Microsoft.SmallBasic.Library.Primitive)8))) {
                                        letter = ((Microsoft.SmallBasic.Library.Primitive)"H");
                                    }
                                    else {
                                        if ((num == ((Microsoft.SmallBasic.Library.Primitive)9))) {
                                            letter = ((Microsoft.SmallBasic.Library.Primitive)"I");
                                        }
                                        else {
                                            if ((num == ((Microsoft.SmallBasic.Library.Primitive)10))) {
                                                letter = ((Microsoft.SmallBasic.Library.Primitive)"J");
                                            }
                                            else {
                                                if ((num == ((Microsoft.SmallBasic.Library.Primitive)11))) {
                                                    letter = ((Microsoft.SmallBasic.Library.Primitive)"K");
                                                }
                                                else {
                                                    if ((num == ((Microsoft.SmallBasic.Library.Primitive)12))) {
                                                        letter = ((Microsoft.SmallBasic.Library.Primitive)"L");
                                                    }
                                                    else {
                                                        // 13 gives M, the output of the running example.
                                                        if ((num == ((Microsoft.SmallBasic.Library.Primitive)13))) {
                                                            letter = ((Microsoft.SmallBasic.Library.Primitive)"M");
                                                        }
                                                        else {
                                                            if ((num == ((Microsoft.SmallBasic.Library.Primitive)14))) {
                                                                letter = ((Microsoft.SmallBasic.Library.Primitive)"N");
                                                            }
                                                            else {
                                                                if ((num == ((Microsoft.SmallBasic.Library.Primitive)15))) {
                                                                    letter = ((Microsoft.SmallBasic.Library.Primitive)"O");
                                                                }
                                                                else {
                                                                    if ((num == ((Microsoft.SmallBasic.Library.Primitive)16))) {
                                                                        letter = ((Microsoft.SmallBasic.Library.Primitive)"P");
                                                                    }
                                                                    else {
                                                                        if ((num == ((Microsoft.SmallBasic.Library.Primitive)17))) {
                                                                            letter = ((Microsoft.SmallBasic.Library.Primitive)"Q");
                                                                        }
                                                                        else {
                                                                            if ((num == ((Microsoft.SmallBasic.Library.Primitive)18))) {
                                                                                letter = ((Microsoft.SmallBasic.Library.Primitive)"R");
                                                                            }
                                                                            else {
                                                                                if ((num == ((Microsoft.SmallBasic.Library.Primitive)19))) {
                                                                                    letter = ((Microsoft.SmallBasic.Library.Primitive)"S");
                                                                                }
                                                                                else {
                                                                                    if ((num == ((Microsoft.SmallBasic.Library.Primitive)20))) {
                                                                                        letter = ((Microsoft.SmallBasic.Library.Primitive)"T");
                                                                                    }
                                                                                    else {
                                                                                        if ((num == ((Microsoft.SmallBasic.Library.Primitive)21))) {
                                                                                            letter = ((Microsoft.SmallBasic.Library.Primitive)"U");
                                                                                        }
                                                                                        else {
                                                                                            if ((num == ((Microsoft.SmallBasic.Library.Primitive)22))) {
                                                                                                letter = ((Microsoft.SmallBasic.Library.Primitive)"V");
                                                                                            }
                                                                                            else {
                                                                                                if ((num == ((Microsoft.SmallBasic.Library.Primitive)23))) {
                                                                                                    letter = ((Microsoft.SmallBasic.Library.Primitive)"W");
                                                                                                }
                                                                                                else {
                                                                                                    if ((num == ((Microsoft.SmallBasic.Library.Primitive)24))) {
                                                                                                        letter = ((Microsoft.SmallBasic.Library.Primitive)"X");
                                                                                                    }
                                                                                                    else {
                                                                                                        if ((num == ((Microsoft.SmallBasic.Library.Primitive)25))) {
                                                                                                            letter = ((Microsoft.SmallBasic.Library.Primitive)"Y");
                                                                                                        }
                                                                                                        else {
                                                                                                            // 26 gives Z. This is the last test, so a num of 0,
                                                                                                            // 27 or anything else not matched above leaves
                                                                                                            // letter unchanged.
                                                                                                            if ((num == ((Microsoft.SmallBasic.Library.Primitive)26))) {
                                                                                                                letter = ((Microsoft.SmallBasic.Library.Primitive)"Z");
                                                                                                            }
                                                                                                        }
                                                                                                    }
                                                                                                }
                                                                                            }
                                                                                        }
                                                                                    }
                                                                                }
                                                                            }
                                                                        }
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }
    }

    /// <summary>
    /// Advances the rotor offsets after each pass. The right offset always steps, the middle one
    /// steps when the right reaches its carry threshold, and the left one steps when the middle
    /// reaches its own. The thresholds come from r1, which this method rebuilds on every call from
    /// fixed values plus ring settings, so nothing it adds carries over to the next call.
    /// </summary>
    internal static void move() {
        // Fixed base thresholds by rotor number: 18 for rotor 1, 6 for rotor 2, 23 for rotor 3, 11
        // for rotor 4 and 1 for rotor 5. Writing all five on every call clears the ring additions
        // made on the previous call.
        r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)18), r1, ((Microsoft.SmallBasic.Library.Primitive)1));
        r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)6), r1, ((Microsoft.SmallBasic.Library.Primitive)2));
        r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)23), r1, ((Microsoft.SmallBasic.Library.Primitive)3));
        r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)11), r1, ((Microsoft.SmallBasic.Library.Primitive)4));
        r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue(((Microsoft.SmallBasic.Library.Primitive)1), r1, ((Microsoft.SmallBasic.Library.Primitive)5));
        // Shifts the left rotor's threshold by its ring setting. For example, rotor 1 with ring 1
        // gives 18 + 1 = 19.
        r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, left) + leftring), r1, left);
        // A sum above 26 is brought back by one subtraction. For example, rotor 3 with ring 5
        // gives 23 + 5 = 28, which becomes 2. For rings from 1 to 26 the largest sum is 23 + 26 =
        // 49, so one subtraction is always enough.
        if ((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, left) > ((Microsoft.SmallBasic.Library.Primitive)26))) {
            r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, left) - ((Microsoft.SmallBasic.Library.Primitive)26)), r1, left);
        }
        // The middle rotor's threshold, by the same rule. Running example: rotor 2 with ring 1
        // gives 6 + 1 = 7.
        r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, middle) + midring), r1, middle);
        if ((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, middle) > ((Microsoft.SmallBasic.Library.Primitive)26))) {
            r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, middle) - ((Microsoft.SmallBasic.Library.Primitive)26)), r1, middle);
        }
        // The right rotor's threshold. Running example: rotor 3 with ring 1 gives 23 + 1 = 24.
        r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, right) + rightring), r1, right);
        if ((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, right) > ((Microsoft.SmallBasic.Library.Primitive)26))) {
            r1 = Microsoft.SmallBasic.Library.Primitive.SetArrayValue((Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, right) - ((Microsoft.SmallBasic.Library.Primitive)26)), r1, right);
        }
        r += ((Microsoft.SmallBasic.Library.Primitive)1);
        // The right rotor steps on every call, so consecutive letters never share the same right
        // offset.
        rightpos += ((Microsoft.SmallBasic.Library.Primitive)1);
        // Past 26 the offset goes to 1, not 0. The cipher path wraps every shifted value, so an
        // offset of 26 acts like 0, and 1 is the next step from either.
        if ((rightpos > ((Microsoft.SmallBasic.Library.Primitive)26))) {
            rightpos = ((Microsoft.SmallBasic.Library.Primitive)1);
        }
        else {
            // Carries to the middle rotor when the new right offset equals its threshold minus 1.
            // Running example: the threshold is 24, so the middle rotor steps when rightpos
            // becomes 23. From a start of 1 that happens on the 22nd call.
            if ((rightpos == (Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, right) - ((Microsoft.SmallBasic.Library.Primitive)1)))) {
                m += ((Microsoft.SmallBasic.Library.Primitive)1);
                // The middle rotor steps by one, so the middle wiring shift changes only on calls
                // where the right rotor carries.
                midpos += ((Microsoft.SmallBasic.Library.Primitive)1);
                // The same wrap to 1 past 26 as for the right rotor.
                if ((midpos > ((Microsoft.SmallBasic.Library.Primitive)26))) {
                    midpos = ((Microsoft.SmallBasic.Library.Primitive)1);
                }
                else {
                    // Carries to the left rotor under the same rule. Running example: the middle
                    // threshold is 7, so the left rotor steps on the carry that brings midpos to
                    // 6.
                    if ((midpos == (Microsoft.SmallBasic.Library.Primitive.GetArrayValue(r1, middle) - ((Microsoft.SmallBasic.Library.Primitive)1)))) {
                        l += ((Microsoft.SmallBasic.Library.Primitive)1);
                        // The left rotor steps. There is no threshold check after it, so no carry
                        // goes further than the left rotor.
                        leftpos += ((Microsoft.SmallBasic.Library.Primitive)1);
                        // The same wrap to 1 past 26 as for the other two rotors.
                        if ((leftpos > ((Microsoft.SmallBasic.Library.Primitive)26))) {
                            leftpos = ((Microsoft.SmallBasic.Library.Primitive)1);
                        }
                    }
                }
            }
        }
    }
}
