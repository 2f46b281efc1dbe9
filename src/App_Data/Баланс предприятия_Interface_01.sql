-- Баланс предприятия_Interface_01: реестр программы (SQLite) - соединения, меню карточек, списки выбора, отчеты.
-- Заменяет базу Access "Баланс предприятия_Interface_01.mdb": stubs/OleDb создает файл .mdb из этого скрипта, когда его нет.

CREATE TABLE [Connections] (ConnectionID INT PRIMARY KEY, ConnectionName TEXT, ConnectionString TEXT);
INSERT INTO [Connections] VALUES (1, 'Баланс предприятия_Пример_01',
  'Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\App_Data\Баланс предприятия_Пример_01.mdb;Persist Security Info=True');

-- Source - записи формы, KeyField - ключ записи
CREATE TABLE [Menus] (MenuID INT PRIMARY KEY, Tag TEXT, Caption TEXT, FormName TEXT, Source TEXT, KeyField TEXT, ConnectionID INT);
INSERT INTO [Menus] VALUES
(1, 'Мастер', 'Мастер работы с программой', 'FormMaster', 'SELECT * FROM [АНАЛИЗ проводки]', 'idПроводка', 1),
(2, 'Каталог_Компании', 'Компании', 'formКомпании', 'SELECT * FROM [ФИРМЫ список]', 'idФирма', 1),
(3, 'Каталог_АнализПроводки', 'Проводки', 'formАнализПроводки', 'SELECT * FROM [АНАЛИЗ проводки]', 'idПроводка', 1),
(4, 'Каталог_АнализПримеры', 'Примеры проводок', 'formАнализПримеры', 'SELECT * FROM [АНАЛИЗ примеры]', 'idПример', 1),
(5, 'Каталог_АнализПланСчетов', 'План счетов', 'formАнализПланСчетов', 'SELECT * FROM [АНАЛИЗ план_счетов]', 'idСчет', 1),
(6, 'Каталог_АнализШаблон', 'Шаблон баланса', 'formАнализШаблон', 'SELECT * FROM [АНАЛИЗ баланс]', 'RecordID', 1),
(7, 'Каталог_ИмпортExcel', 'Импорт из Excel', 'formИмпортИзExcel', 'SELECT * FROM [SET_ImportExcel]', 'id', 1);

-- Списки выбора: первая колонка - значение поля, вторая - текст
CREATE TABLE [Views] (ViewName TEXT PRIMARY KEY, SQL TEXT, ConnectionID INT);
INSERT INTO [Views] VALUES
('Combobox_ALL_idСтатусДокумента', 'SELECT idСтатусДокумента, Статус FROM [АНАЛИЗ статусы] ORDER BY idСтатусДокумента', 1),
('Combobox_ALL_idГруппа', 'SELECT idГруппа, Группа FROM [АНАЛИЗ проводки_группы] ORDER BY idГруппа', 1),
('Combobox_ALL_Счет', 'SELECT Субсчет, Субсчет & ''. '' & НазваниеСчета AS Счет FROM [АНАЛИЗ план_счетов] ORDER BY Субсчет', 1),
('Combobox_ALL_idАктивПассив', 'SELECT idАктивПассив, АктивПассив FROM [АНАЛИЗ актив_пассив] ORDER BY idАктивПассив', 1),
('Combobox_ALL_idКонтЛицо', 'SELECT idКонтЛицо, ФИО FROM [ФИРМЫ сотрудники]', 1),
('Combobox_ALL_idФирмаПрофиль', 'SELECT idФирмаПрофиль, Профиль FROM [ФИРМЫ профили] ORDER BY Профиль', 1),
('Combobox_ALL_idФирмаСтатус', 'SELECT idФирмаСтатус, Статус FROM [ФИРМЫ статусы] ORDER BY Статус', 1),
('Combobox_ALL_idФирмаСтрана', 'SELECT idФирмаСтрана, Страна FROM [ФИРМЫ страны] ORDER BY Страна', 1),
('Combobox_ALL_idФирмаГород', 'SELECT idФирмаГород, Город FROM [ФИРМЫ города]', 1),
('Combobox_ALL_idФирмаParent', 'SELECT idФирма, Фирма FROM [ФИРМЫ список] ORDER BY Фирма', 1),
('Combobox_ALL_Категория', 'SELECT DISTINCT Категория AS Значение, Категория AS Текст FROM [ФИРМЫ список] WHERE Категория<>''''', 1),
('Combobox_ALL_Документ', 'SELECT Документ, Наименование FROM [АНАЛИЗ документы] ORDER BY Документ', 1),
('Combobox_ALL_MyComboBox1', 'SELECT idПример, СчетДебет & '' - '' & СчетКредит & ''. '' & Описание AS Пример FROM [АНАЛИЗ примеры] ORDER BY idПример', 1);

CREATE TABLE [Reports] (ReportID INT PRIMARY KEY, ReportName TEXT, ReportTemplate TEXT, ListQueries TEXT, IsOn BOOLEAN, Application TEXT, FormName TEXT);
INSERT INTO [Reports] VALUES (1, 'Бухгалтерский баланс', 'galdelix.Баланс.rdlc', 'SELECT * FROM [Отчет_БалансQry]', 1, 'Ms Rdlc', 'Catalog');
