CREATE TABLE Develop (Company TEXT, Website TEXT, Mobile TEXT);
