CREATE TABLE student (id TEXT PRIMARY KEY, fname TEXT, lname TEXT, sex TEXT);
