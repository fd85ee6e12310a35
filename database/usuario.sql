-- Conta do MariaDB usada pelo programa (padrão dos Parâmetros de Conexão: localhost:3306, fatg3/fatg3)
CREATE USER IF NOT EXISTS 'fatg3'@'localhost' IDENTIFIED BY 'fatg3';
CREATE USER IF NOT EXISTS 'fatg3'@'127.0.0.1' IDENTIFIED BY 'fatg3';
GRANT ALL PRIVILEGES ON *.* TO 'fatg3'@'localhost' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON *.* TO 'fatg3'@'127.0.0.1' WITH GRANT OPTION;
