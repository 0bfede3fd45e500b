/*
 * Holds one stored word and computes its remaining days until due from its level and last session
 * date.
 */
using System;

namespace VokabelTrainer.Models
{
    public class WordModel
    {
        public int WordId { get; set; }
        public string Word { get; set; }
        public string Translation { get; set; }
        //language : language-id
        public string Language { get; set; }
        public int Level { get; set; }
        public string LastSession { get; set; }

        public double GetTimeTillDue()
        {
            // The date is parsed before the switch, so even level 0 needs a valid LastSession.
            double dayOffset = (ParseDateTime() - DateTime.Today).TotalDays;
            // Levels 1 to 4 add 3, 10, 30 or 90 days to the last session, e.g. level 2 seen two
            // days ago gives -2 + 10 = 8; all other levels return 0.
            switch (Level)
            {
                case 0:
                    return 0;
                case 1:
                    return dayOffset + 3;
                case 2:
                    return dayOffset + 10;
                case 3:
                    return dayOffset + 30;
                case 4:
                    return dayOffset + 90;
                default:
                    return 0;
            }
        }

        private DateTime ParseDateTime()
        {
            // Read back in the day-first format SqliteDataAccess writes it in.
            return DateTime.ParseExact(LastSession, "dd/MM/yyyy", null);
        }
    }
}
