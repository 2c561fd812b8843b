CREATE TABLE BadPasswords (BadPassword TEXT NOT NULL COLLATE NOCASE);
CREATE TABLE SecurityAdminRoles (UserID TEXT NOT NULL, Role TEXT NOT NULL);
INSERT INTO SecurityAdminRoles (UserID, Role) VALUES ('admin', 'PS Bad Passwords');
