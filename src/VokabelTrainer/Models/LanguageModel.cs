/*
 * Holds a language's key, display name and origin-language flag.
 */
namespace VokabelTrainer.Models
{
    public class LanguageModel
    {
        public string Language { get; set; }
        public string LangName { get; set; }
        public bool IsOriginLang { get; set; }
    }
}
