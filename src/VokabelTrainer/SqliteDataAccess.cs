/*
 * Wraps all reads and writes of the Words and Languages tables in a SQLite database, using Dapper
 * to bind parameters and map rows onto WordModel and LanguageModel. Each public static method
 * opens its own connection from the "Default" connection string in the application config, runs
 * one or two statements, and disposes the connection when its using block ends, so no connection
 * state carries over between calls. Words belong to a language through their language code column,
 * so deleting or renaming a language also deletes or re-tags the matching words on the same
 * connection.
 */
using Dapper;
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.SQLite;
using System.Linq;
using VokabelTrainer.Models;

namespace VokabelTrainer
{
    class SqliteDataAccess
    {
        /// <summary>
        /// The additionalCondition text is appended as-is after the language filter, so it must
        /// read as a continuation of the where clause, for example " and level &lt; 3" or " order
        /// by lastSession". When it is null, only the language filter applies.
        /// </summary>
        public static List<WordModel> GetWords(string language, string additionalCondition = null)
        {
            using (IDbConnection cnn = new SQLiteConnection(LoadConnectionString()))
            {
                if (additionalCondition == null)
                {
                    var output = cnn.Query<WordModel>("select * from Words where language = @language", new { language });
                    return output.ToList();
                }
                else
                {
                    var output = cnn.Query<WordModel>("select * from Words where language = @language " + additionalCondition, new { language });
                    return output.ToList();
                }
            }
        }

        public static void NewWord(WordModel word)
        {
            // The "/" in this format becomes the current culture's date separator, so the stored
            // text depends on the machine's culture settings; WordModel parses it back in the same
            // format.
            string date = DateTime.Today.ToString("dd/MM/yyyy");
            using (IDbConnection conn = new SQLiteConnection(LoadConnectionString()))
            {
                conn.Execute("insert into Words (word, translation, language, lastSession) values (@word, @translation, @language, @lastSession)", new { word = word.Word, translation = word.Translation, language = word.Language, lastSession = date });
            }
        }

        /// <summary>
        /// Rows are matched by WordId, and lastSession is always set to today whatever the model
        /// holds, so saving a word also marks it as practised today. If no row has that id, nothing
        /// changes.
        /// </summary>
        public static void UpdateWord(WordModel word)
        {
            string date = DateTime.Today.ToString("dd/MM/yyyy");
            using (IDbConnection conn = new SQLiteConnection(LoadConnectionString()))
            {
                conn.Execute("update Words set word = @word, translation = @translation, language = @language, level = @level, lastSession = @lastSession where wordID = @wordId", new { word = word.Word, translation = word.Translation, language = word.Language, level = word.Level, lastSession = date, wordId = word.WordId });
            }
        }

        /// <summary>
        /// Only WordId is used, so the other fields of the model may hold any value.
        /// </summary>
        public static void DeleteWord(WordModel word)
        {
            using (IDbConnection conn = new SQLiteConnection(LoadConnectionString()))
            {
                conn.Execute(string.Format("delete from Words where wordID = {0}", word.WordId));
            }
        }

        /// <summary>
        /// Returns only non-origin languages. The origin language is read separately through
        /// GetOriginLanguage.
        /// </summary>
        public static List<LanguageModel> GetLanguages()
        {
            using (IDbConnection cnn = new SQLiteConnection(LoadConnectionString()))
            {
                var output = cnn.Query<LanguageModel>("select * from Languages where isOriginLang = 0", new DynamicParameters());
                return output.ToList();
            }
        }

        /// <summary>
        /// Returns null when no row is flagged as origin. If several rows are flagged, "limit 1"
        /// returns just one of them, with no order given.
        /// </summary>
        public static LanguageModel GetOriginLanguage()
        {
            using (IDbConnection cnn = new SQLiteConnection(LoadConnectionString()))
            {
                var output = cnn.Query<LanguageModel>("select * from Languages where isOriginLang = 1 limit 1", new DynamicParameters()).ToList();
                return output.Any() ? output.First() : null;
            }
        }

        public static void NewLanguage(LanguageModel language)
        {
            // The flag is stored as the integer 0 or 1 to match the isOriginLang = 0 and = 1
            // filters used when reading languages.
            int isOriginLang = (language.IsOriginLang) ? 1 : 0;
            using (IDbConnection conn = new SQLiteConnection(LoadConnectionString()))
            {
                conn.Execute("insert into Languages (language, langName, isOriginLang) values (@language, @langName, @isOriginLang)", new { language = language.Language, langName = language.LangName, isOriginLang });
            }
        }

        public static void DeleteLanguage(string language)
        {
            using (IDbConnection conn = new SQLiteConnection(LoadConnectionString()))
            {
                // The language row is removed first and then every word that has the same code, so
                // no word is left without its language.
                conn.Execute("delete from Languages where language = @language", new { language });
                conn.Execute("delete from Words where language = @language", new { language });
            }
        }

        public static void UpdateLanguage(string oldLang, LanguageModel newLang)
        {
            int isOriginLang = (newLang.IsOriginLang) ? 1 : 0;
            using (IDbConnection conn = new SQLiteConnection(LoadConnectionString()))
            {
                // Words stored under oldLang move to the new code with their language.
                conn.Execute("update Languages set language = @language, langName = @langName, isOriginLang = @isOriginLang where language = @oldLang", new { language = newLang.Language, langName = newLang.LangName, isOriginLang, oldLang });
                // The words are still matched on oldLang, so this finds them even though the
                // Languages row already carries the new code.
                conn.Execute("update Words set language = @language where language = @oldLang", new { language = newLang.Language, oldLang });
            }
        }

        /// <summary>
        /// Looks up the named entry in the config file's connectionStrings section. If that entry
        /// is missing, the indexer yields null and reading ConnectionString throws.
        /// </summary>
        private static string LoadConnectionString(string id = "Default")
        {
            return ConfigurationManager.ConnectionStrings[id].ConnectionString;
        }
    }
}
