-- RecipePictures.accdb (template) and RecipePictures_English.accdb: one picture row per recipe (m_ConRecipePic).
CREATE TABLE RecipePictures (
  RecipeCounter INTEGER DEFAULT 0,
  Picture BLOB,
  Size INTEGER DEFAULT 0,
  Width INTEGER DEFAULT 0,
  Height INTEGER DEFAULT 0,
  Type TEXT DEFAULT ''
);
